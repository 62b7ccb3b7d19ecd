' Drafts the princess-seam, panel and Victorian variants of a sheath pattern by working out 2-D
' points and adding lines, arcs, notches, markings, labels and seam allowances for each piece.
' Every routine reads and writes the same Private module-level points and measures, so values one
' routine leaves behind are read by the routine it calls: SheathPanelStyleFront calls
' SheathPanelStyleBack, which calls SheathUnderarmPanel; SheathVictorianFront calls
' SheathVictorianBack; and both off-shoulder fronts pick a back routine from udtStyle.BDarts. Each
' routine first fills lengths, bust adjustment, dart points and chest, waist and hip widths
' through by-reference helper calls, then places two waist points at y = 0 either side of a dart
' apex. It draws each piece after its own GetLayer call, adds a skirt and seam allowances unless
' giGarmentType is 5, and finally moves pieces apart with SeparatePieces. The front routines wrap
' their work in Try and report failures to GeneralError under the method name.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET.Common

''' <summary>
''' All entry points are Friend Subs with no parameters and no return value; they talk to each other
''' only through the Private fields below and the program's globals, so a routine that skips a setup
''' call reads whatever the previous routine left in a field.
''' </summary>
Module modSheathPrincess

	''' <summary>
	''' Filled, together with the three other fin lengths, by every GetSkirtFinLength call; back
	''' routines use it as the y of hemlines and as the lower end of grainlines.
	''' </summary>
	Private BackFinLength As Double
	Private BArmDepth As modStructures.Point2d
	Private BLDartPoint As modStructures.Point2d
	Private BNeckPt As modStructures.Point2d
	Private BSideHem As modStructures.Point2d
	Private BSideWaist As modStructures.Point2d
	Private BUDartPoint As modStructures.Point2d
	''' <summary>
	''' Reused angle: SheathPanelStyleFront stores the angle at FUDartPoint between MidSideTop and
	''' MidSideBottom, and SheathVictorianBack stores the angle at BUDartPoint between its two waist
	''' points.
	''' </summary>
	Private dAngle As Double
	''' <summary>
	''' Set only in SheathUnderarmPanel, from MidSideBottom, the shifted SideTop and SideBottom, and
	''' used there to turn the panel's armhole points about MidSideBottom.
	''' </summary>
	Private dPanelAngle As Double
	''' <summary>
	''' Angle at FUDartPoint between SideTop and SideBottom; the front routines move armhole and
	''' shoulder points about FUDartPoint by this amount, and SheathVictorianFront adds half of
	''' WaistDartAngle to it first.
	''' </summary>
	Private SideDartAngle As Double
	Private WaistDartAngle As Double
	''' <summary>
	''' Assigned only in SheathVictorianBack, as udtMeas.Cb less udtSetting.BNeckDepth after that
	''' setting has been capped at 6, and used there as the y of the first neck arc points.
	''' </summary>
	Private Cb As Double
	Private FLDartPoint As modStructures.Point2d
	Private FUDartPoint As modStructures.Point2d

	Private lReturnVal As Long
	''' <summary>
	''' MidFStyleline, MidSideTop and MidSideBottom are set by SheathPanelStyleFront and read later
	''' by SheathUnderarmPanel, so the panel routine only gives sensible output after the panel
	''' front has run in the same pass.
	''' </summary>
	Private MidFStyleline As modStructures.Point2d
	''' <summary>
	''' Set in SheathPanelStyleBack two units below BUDartPoint and shifted by XOffset in
	''' SheathUnderarmPanel; its x may be replaced by a FindInt hit before the hem is drawn.
	''' </summary>
	Private MidBStyleline As modStructures.Point2d
	Private MidSideBottom As modStructures.Point2d
	Private MidSideTop As modStructures.Point2d
	Private NeckInt1 As modStructures.Point2d
	Private NeckInt2 As modStructures.Point2d
	Private NeckPt As modStructures.Point2d
	Private P0 As modStructures.Point2d
	Private P1 As modStructures.Point2d
	Private P2 As modStructures.Point2d
	Private ShoulderLeft As modStructures.Point2d
	Private ShoulderPt As modStructures.Point2d
	Private ShoulderRight As modStructures.Point2d
	Private SideBottom As modStructures.Point2d
	Private SideBottomLength As Double
	Private SideDartCenter As modStructures.Point2d
	Private SideDartPt As modStructures.Point2d
	Private SideTop As modStructures.Point2d
	Private SideTopLength As Double
	Private UarmMid As modStructures.Point2d
	''' <summary>
	''' XOffset and YOffset start as the absolute x and y gaps between MidSideTop and MidSideBottom;
	''' SheathUnderarmPanel slides the side points by them, then reuses XOffset for the
	''' back-to-front arm depth shift.
	''' </summary>
	Private XOffset As Double
	Private YOffset As Double

	''' <summary>
	''' Used only by the panel style: SheathPanelStyleBack passes it to CalcBackArmhole in place of
	''' ArmscyeTop, and SheathUnderarmPanel moves it right by XOffset.
	''' </summary>
	Private BArmscyeTop As modStructures.Point2d
	Private SideFrontFinLength As Double
	Private SideBackFinLength As Double
	Private ArmscyeTop As modStructures.Point2d
	''' <summary>
	''' Set in SheathPanelStyleFront to (-FHip, FrontFinLength); SheathUnderarmPanel uses a third of
	''' its x as the horizontal offset for piece 102.
	''' </summary>
	Private FSideHip As modStructures.Point2d
	Private FArmDepth As modStructures.Point2d
	Private ArmscyeBottom As modStructures.Point2d
	Private WaistRightDart As modStructures.Point2d
	Private WaistLeftDart As modStructures.Point2d
	Private LArmMid As modStructures.Point2d
	''' <summary>
	''' Horizontal spacing between the two waist points: WaistRightDart sits FWDart / 2 to the right
	''' of the dart apex and WaistLeftDart FWDart / 2 to its left.
	''' </summary>
	Private FWDart As Double
	Private FHip As Double
	Private BHip As Double
	''' <summary>
	''' dpP0, dpP1 and dpP2 are scratch points reused for notch tips, arc middle points, grainline
	''' ends, label anchors and piece offsets; each use sets them just before the call that reads
	''' them.
	''' </summary>
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	Private dpP2 As modStructures.Point2d
	Private FChest As Double
	Private Depth As Double
	Private BChest As Double
	Private FWaist As Double
	Private FSideWaist As modStructures.Point2d
	''' <summary>
	''' Scratch distance, reassigned before nearly every LinePt, Locate or LocatePtArc call, so its
	''' value only matters for the call directly after it.
	''' </summary>
	Private LegLength As Double
	Private FrontFinLength As Double
	Private SideFUDartPoint As modStructures.Point2d
	Private SideBUDartPoint As modStructures.Point2d
	Private SideWaistRightDart As modStructures.Point2d
	Private SideWaistLeftDart As modStructures.Point2d
	''' <summary>
	''' Holds the FindInt result where a slanted style line from a waist point meets the line at the
	''' hem height.
	''' </summary>
	Private Int1 As modStructures.Point2d
	Private BWDart As Double
	''' <summary>
	''' Filled by BustCupAdjustment; each front adds twice this value to FArmDepth.Y, so a BustAdj
	''' of 0.25 lifts the arm depth by 0.5.
	''' </summary>
	Private BustAdj As Double
	Private BWaist As Double
	''' <summary>
	''' iLayerNum and colLayerColor are only ever passed to GetLayer; the piece colours handed to
	''' the neckline and seam calls, such as colUFront, are separate values.
	''' </summary>
	Private iLayerNum As Integer
	Private colLayerColor As System.Drawing.Color

    ''' <summary>
    ''' Drafts a front whose princess line runs from the armhole through FUDartPoint to the waist,
    ''' producing pieces 100 (labelled Front) and 102 (labelled Side Front).
    ''' </summary>
    Friend Sub SheathArmscyePrincessFront()

        Try
            ' Lines added until the GetLayer call with 7 follow this call with 1, so they stay
            ' with the front piece; the side piece's lines come after the later call.
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            ' All four fin lengths are filled by reference, but this front only passes
            ' FrontFinLength on, to DrawNecklineFront.
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            ' These helpers fill module fields by reference, so they must run before anything
            ' below reads BustAdj, FUDartPoint, FLDartPoint or the chest, waist and hip widths.
            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Example: with FUDartPoint.X = -4 and an FWDart of 1.5, the waist points set below
            ' land at x = -3.25 on the right and -4.75 on the left, both at y = 0.
            FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip)
            ' Double arithmetic, so no integer truncation: a udtMeas.Cf of 15 gives a Depth of 15
            ' / 3 * 2 = 10.
            Depth = modStructures.udtMeas.Cf / 3 * 2

            ' Supplies SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter and SideDartPt;
            ' it must come before the angle below and before FArmDepth is raised, or the bust
            ' adjustment would be lost.
            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The angle is taken with FUDartPoint as the vertex, so every point turned by
            ' SideDartAngle below keeps its distance from FUDartPoint.
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The lift is applied after CalcSheathSideBustDart has produced FArmDepth, so it is
            ' added once on top of the computed height.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            ' With WaistFit 2 the side waist takes FArmDepth's x, so the sideseam drawn later runs
            ' straight down from the arm depth to the waist.
            If modStructures.udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' ShoulderRight is put LegLength along the shoulder from NeckPt: a shoulder of 5 with
            ' ShoulderDartPos 0.25 gives 5 / 2 + 0.25 = 2.75.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Each LINELENGTH and LinePt pair keeps a point's distance from FUDartPoint and moves
            ' it by SideDartAngle; ArmscyeTop's moved copy is stored in ArmscyeBottom so the
            ' unmoved ArmscyeTop remains for the front piece's upper armhole and princess line.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            ' LArmMid and, two lines below, FArmDepth are overwritten in place, so from here on
            ' they hold the turned positions the side piece's lower armhole and sideseam use.
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawBustPt()

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            ' The front piece's princess line: straight from the unturned ArmscyeTop down to
            ' FUDartPoint and on to the right waist point.
            AddLineBP(ArmscyeTop, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            ' Each waist notch is drawn from a waist point to a point 0.25 beyond it in x on the
            ' outer side of its piece: +0.25 for the right point here, -0.25 for the left point
            ' further down.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            ' Matching marks 2 along each princess line from FUDartPoint; the side piece gets
            ' marks at the same distances on its own lines, so both edges of the seam carry them.
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' From here on lines belong with the side piece, which is why the princess seam is
            ' drawn a second time below from the turned points.
            GetLayer(iLayerNum, colLayerColor, 7)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' The side piece's seam stops 2 short of FUDartPoint on both lines; the arc from P0
            ' through P2 (1.75 along the waist line) to P1 joins them, so this edge is rounded
            ' near FUDartPoint instead of meeting at it.
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Grainline placed 1 to the right of the side waist, running from FArmDepth's height
            ' to FLDartPoint's height.
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FLDartPoint.Y
            DrawGrainline(dpP0, dpP1)

            ' Extra waist darts are only drawn when NumFTorsoDarts is positive; zero or a negative
            ' count skips them.
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            ' Garment type 5 gets no skirt section; every other type continues both pieces below
            ' the waist with DrawSheathPrincessFrontSkirt using the dart apex, both waist points,
            ' the side waist and FHip.
            If modLIBGlobals.giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' The text calls take only an anchor and a piece number, so the label comes from the
            ' global gsPieceName, which is set immediately before each of them.
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Seam allowances are added to a piece only when giGarmentType is not 5 and SeamAll is
            ' positive; a SeamAll of 0 leaves both pieces without them.
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, colUFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, colUSFront, True)

            ' Only piece 102 is moved, by the offset GetSeparatePiecesFrontOffset writes into
            ' dpP0; piece 100 stays where it was drafted.
            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            ' The name is read by reflection so GeneralError can report which draft failed; lines
            ' added before the failure are left as they are, since nothing here removes them.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Drafts a back whose princess line runs from the armhole through BUDartPoint, producing
    ''' pieces 104 (Back) and 105 (Side Back); it has no Try block, so an exception passes to its
    ''' caller.
    ''' </summary>
    Friend Sub SheathArmscyePrincessBack()
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        ' Example: BUDartPoint.X = -15 with a BWDart of 2 puts WaistLeftDart at -16 and
        ' WaistRightDart at -14.
        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)

        Depth = modStructures.udtMeas.Cf / 3 * 2

        ' The back is drafted at negative x, measured in from -gdBodyWidth: gdBodyWidth 20 and
        ' BHip 10 give BSideWaist.X = -(20 - 9.25) = -10.75.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        DrawNecklineBack(BackFinLength, 104, colUBack)

        ' Layer 2 is selected again after DrawNecklineBack, so the back piece's lines start on it
        ' whatever that call left selected.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        ' Copies the global back shoulder and neck points into the fields the shoulder line and
        ' armhole calls take.
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ' BArmDepth is handed to CalcBackArmDepth with the front sideseam length, then its x is
        ' reset to 0.25 past BChest: gdBodyWidth 20 and BChest 10 give -(20 - 10.25) = -9.75.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - (BChest + 0.25))
        DrawBackShoulderLine(NeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        CalcBackArmscyePrincessDarts(ArmscyeTop)

        ' And binds tighter than Or, so ease circles appear when FDartShape is 2 and FDarts is 4
        ' together, or whenever giGarmentType is 4 regardless of the dart settings.
        If modStructures.udtStyle.FDartShape = 2 And modStructures.udtStyle.FDarts = 4 Or modLIBGlobals.giGarmentType = 4 Then
            ' One ease mark 0.5 in from each end of the back shoulder line.
            Locate(NeckPt, ShoulderPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
            Locate(ShoulderPt, NeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        ' dpP1, 0.1 right of and 0.25 above BUDartPoint, is the middle point shared by both
        ' princess arcs, so the two edges of the seam follow the same curve.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim ARC1 As Double = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)
        ' Both seam edges are cut back along their arcs to the same length, their average: arcs of
        ' 6 and 4 give 6 - (6 - 4) / 2 = 5 for each, so ArmscyeTop and ArmscyeBottom are both
        ' moved to 5 from BUDartPoint.
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - (LegLength - ARC1) / 2, ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - (LegLength - ARC1) / 2, ArmscyeBottom)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        ' From here on lines belong with the side back, whose princess edge runs through
        ' ArmscyeBottom rather than ArmscyeTop.
        GetLayer(iLayerNum, colLayerColor, 8)

        ' LArmMid is rebuilt 0.25 below ArmscyeBottom, replacing the point CalcBackArmhole
        ' produced, because the lower armhole now starts at the trimmed ArmscyeBottom.
        LArmMid.X = ArmscyeBottom.X
        LArmMid.Y = ArmscyeBottom.Y - 0.25
        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        ' Grainline 2 to the left of the back arm depth, from its height down to FLDartPoint's
        ' counterpart BLDartPoint.
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = dpP0.X
        dpP1.Y = BLDartPoint.Y
        DrawGrainline(dpP0, dpP1)

        If modStructures.udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        If modLIBGlobals.giGarmentType <> 5 Then DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        modLIBGlobals.gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, colUBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(105, colUSBack, True)

        ' Piece 105 moves by the offset GetSeparatePiecesBackOffset writes into dpP0 and its x is
        ' kept in gdSideBackXOffset; piece 104 then moves 7 further left with y set to 0, so an
        ' offset x of -10 puts it at -17, stored in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 7
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Same set-up as SheathArmscyePrincessFront, but the princess line starts at ShoulderRight on
    ''' the shoulder, so the whole armhole and the shoulder tip end up on the side piece 102.
    ''' </summary>
    Friend Sub SheathShoulderPrincessFront()
        Try
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip)
            Depth = modStructures.udtMeas.Cf / 3 * 2

            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            If modStructures.udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' Layer 1 is selected again after the neckline call, before the first princess line is
            ' added.
            GetLayer(iLayerNum, colLayerColor, 1)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            ' ArmscyeTop takes the turned ArmscyeBottom, so both halves of the armhole are drawn
            ' on the side piece from turned points.
            ArmscyeTop.X = ArmscyeBottom.X

            ArmscyeTop.Y = ArmscyeBottom.Y

            ' UarmMid and ShoulderPt are turned in place, but ShoulderRight's turned copy goes to
            ' ShoulderLeft, because the front piece still needs the unturned ShoulderRight for its
            ' shoulder segment and princess line.
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' The front piece's shoulder only runs from NeckPt to the split point ShoulderRight;
            ' the rest of the shoulder belongs to the side piece.
            AddLineBP(NeckPt, ShoulderRight)
            DrawBustPt()
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            GetLayer(iLayerNum, colLayerColor, 7)

            ' The side piece's shoulder runs from the turned split point ShoulderLeft to the
            ' turned ShoulderPt.
            AddLineBP(ShoulderLeft, ShoulderPt)
            ' ArmholeType 3 draws the armhole in one DrawFrontArmhole call that also takes FChest
            ' and every armhole point; any other value draws the upper and lower halves with
            ' separate calls.
            Select Case udtStyle.ArmholeType
                Case 3
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
                Case Else
                    DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            End Select

            ' Same rounded seam as the armhole style, but the upper line now comes from the turned
            ' shoulder split point ShoulderLeft.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Grainline 2 to the right of the side waist, from the arm depth height to
            ' FLDartPoint's height.
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FLDartPoint.Y
            DrawGrainline(dpP0, dpP1)

            If modStructures.udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            If modLIBGlobals.giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, colUFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, colUSFront, True)

            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Back whose princess line starts at the back shoulder dart point gdpBShoulderDtPt and curves
    ''' into BUDartPoint, producing pieces 104 (Back) and 105 (Side Back).
    ''' </summary>
    Friend Sub SheathShoulderPrincessBack()
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)

        Depth = modStructures.udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        DrawNecklineBack(BackFinLength, 104, colUBack)

        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        ' CalcBackArmDepth runs before CalcBackShoulderDarts here, and both run before the globals
        ' gdpLeftBackDt, gdpRightBackDt and gdpBShoulderDtPt are first read below.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        CalcBackShoulderDarts()

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' BNeckPt rather than NeckPt holds the back neck point in this routine.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        ' The back piece's shoulder runs only from the neck point to gdpLeftBackDt; the part from
        ' gdpRightBackDt to ShoulderPt is added to the side back after the layer change.
        AddLineBP(BNeckPt, gdpLeftBackDt)
        ' Same precedence as in SheathArmscyePrincessBack: the dart-setting pair together, or
        ' garment type 4 alone; only one ease mark per shoulder segment here.
        If modStructures.udtStyle.FDartShape = 2 And modStructures.udtStyle.FDarts = 4 Or modLIBGlobals.giGarmentType = 4 Then
            Locate(BNeckPt, gdpLeftBackDt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        ' The back piece's princess edge: a straight dart leg from gdpBShoulderDtPt to
        ' gdpLeftBackDt, plus an arc from gdpBShoulderDtPt through a point 0.25 straight above
        ' BUDartPoint to BUDartPoint.
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)

        AddLineBP(ShoulderPt, gdpRightBackDt)
        If modStructures.udtStyle.FDartShape = 2 And modStructures.udtStyle.FDarts = 4 Or modLIBGlobals.giGarmentType = 4 Then
            Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
            FilledEaseCircleMarking(P0)
        End If

        Select Case udtStyle.ArmholeType
            Case 3
                DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
            Case Else
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                ' The lower back armhole starts at ArmscyeTop here, where
                ' SheathArmscyePrincessBack starts it at the trimmed ArmscyeBottom.
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        End Select

        ' The side back repeats the same arc from gdpBShoulderDtPt to BUDartPoint, so both edges
        ' of the seam have the same curve.
        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)
        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        ' Grainline 3 to the left of the back arm depth, from its height to BLDartPoint's height.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = dpP0.X
        dpP1.Y = BLDartPoint.Y
        DrawGrainline(dpP0, dpP1)

        If modStructures.udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        If modLIBGlobals.giGarmentType <> 5 Then DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        modLIBGlobals.gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, colUBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(105, colUSBack, True)

        ' Same placement as the armhole back: 105 by the returned offset, then 104 a further 7
        ' left at y = 0, with both x values kept in the globals.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 7
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Front whose princess line runs from the neckline through FUDartPoint, producing pieces 100
    ''' and 102; turning the shoulder and armhole points is left to CalcUpperFrontDarts instead of
    ''' inline LinePt calls.
    ''' </summary>
    Friend Sub SheathNecklinePrincessFront()
        Try
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip)
            Depth = modStructures.udtMeas.Cf / 3 * 2

            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' CalcUpperFrontDarts receives every point the other fronts turn by SideDartAngle,
            ' plus ShoulderRight and ShoulderLeft, which this routine has not set itself.
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            ' Here the WaistFit check comes after the neckline and dart calls, whereas the other
            ' fronts apply it before DrawNecklineFront.
            If modStructures.udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X

            ' The front piece's princess line starts at the global gdpNeckBottom; the side piece's
            ' starts at gdpNeckTop, so the two edges leave the neckline at different points.
            AddLineBP(FUDartPoint, gdpNeckBottom)
            AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            DrawBustPt()

            Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            GetLayer(iLayerNum, colLayerColor, 7)
            ' The shoulder line and armhole are drawn after the GetLayer call with 7, so in this
            ' style they go with the side piece.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Select Case udtStyle.ArmholeType
                Case 3
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
                Case Else
                    DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            End Select

            ' The side piece's rounded seam: straight from gdpNeckTop to P0 and from the left
            ' waist point to P1, joined by the arc through P2.
            Locate(FUDartPoint, gdpNeckTop, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(gdpNeckTop, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            ' The grainline ends at y = FrontFinLength + 3 rather than at FLDartPoint's height.
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If modLIBGlobals.giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' The Front label is anchored 1 right of FUDartPoint instead of beside ShoulderRight
            ' as in the other fronts.
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, colUFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, colUSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Back whose princess line runs from the neckline dart legs gdpLeftBackDt and gdpRightBackDt
    ''' straight to BUDartPoint, producing pieces 104 and 105; it reads those globals as they stand
    ''' after DrawNecklineBack.
    ''' </summary>
    Friend Sub SheathNecklinePrincessBack()
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)

        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)

        Depth = modStructures.udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        WaistLeftDart.X = BUDartPoint.X - ((BWDart) / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + ((BWDart) / 2)
        WaistRightDart.Y = 0

        DrawNecklineBack(BackFinLength, 104, colUBack)

        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        ' Straight princess edges from BUDartPoint: up to gdpLeftBackDt and down to the left waist
        ' point on the back piece, then up to gdpRightBackDt on the side back after the layer
        ' change.
        AddLineBP(BUDartPoint, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)

        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(BUDartPoint, gdpRightBackDt)
        ' The shoulder line and its ease marks go with the side back here, since they follow the
        ' GetLayer call with 8.
        DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)
        If modStructures.udtStyle.FDartShape = 2 And modStructures.udtStyle.FDarts = 4 Or modLIBGlobals.giGarmentType = 4 Then
            Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
            Locate(gdpBShldPt, gdpBNeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If
        ' BArmDepth goes through CalcBackArmDepth before CalcBackArmhole takes it.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        Select Case udtStyle.ArmholeType
            Case 3
                DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
            Case Else
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        End Select

        AddLineBP(BUDartPoint, WaistRightDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)
        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        ' Grainline 2 to the left of the back arm depth, running to BackFinLength + 3.
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        If modStructures.udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        If modLIBGlobals.giGarmentType <> 5 Then DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        modLIBGlobals.gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, colUBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(105, colUSBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        ' Only x moves by 7 here; y keeps whatever GetSeparatePiecesBackOffset wrote into dpP0.
        dpP0.X = dpP0.X - 7

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Panel style: a vertical style line at MidFStyleline.X runs from just below bust level to the
    ''' hem and takes the side dart. This routine draws the front panel 100, then calls
    ''' SheathPanelStyleBack, which calls SheathUnderarmPanel for the side panel 102.
    ''' </summary>
    Friend Sub SheathPanelStyleFront()
        Try
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            'Get the finaly length to work with
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip)

            Depth = modStructures.udtMeas.Cf / 3 * 2

            ' FSideHip is stored for SheathUnderarmPanel, which takes a third of its x as the
            ' offset of piece 102.
            FSideHip.X = -FHip
            FSideHip.Y = FrontFinLength

            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The global gdFSideseamLength becomes the sum of both sideseam parts, FArmDepth to
            ' SideTop and SideBottom to FSideWaist; SheathUnderarmPanel passes it to
            ' CalcBackArmDepth.
            SideTopLength = LINELENGTH(FArmDepth, SideTop)
            SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
            gdFSideseamLength = SideTopLength + SideBottomLength
            ' Example: FWidth 14, gdDesignEase 1 and FChestWidth 0 give -(7 + 1 - 0.25 + 0) + 0.5
            ' = -7.25.
            MidFStyleline.X = -(udtMeas.FWidth / 2 + gdDesignEase - 0.25 + udtSetting.FChestWidth) + 0.5
            MidFStyleline.Y = FUDartPoint.Y - 2
            ' P0 is a second point 10 above MidFStyleline on the same x, making a vertical line
            ' for the two FindInt calls.
            P0.X = MidFStyleline.X
            P0.Y = MidFStyleline.Y + 10
            ' Only the right waist point is set here, FWDart / 2 right of the style line;
            ' SheathUnderarmPanel sets the left one FWDart / 2 to its left.
            WaistRightDart.X = MidFStyleline.X + FWDart / 2
            WaistRightDart.Y = 0
            ' MidSideTop and MidSideBottom are where the vertical style line meets the lines from
            ' FUDartPoint to SideTop and to SideBottom; their absolute gaps become XOffset and
            ' YOffset for SheathUnderarmPanel.
            FindInt(MidFStyleline, P0, FUDartPoint, SideTop, MidSideTop)
            FindInt(MidFStyleline, P0, FUDartPoint, SideBottom, MidSideBottom)
            XOffset = CDbl(System.Math.Abs(MidSideTop.X - MidSideBottom.X))
            YOffset = CDbl(System.Math.Abs(MidSideTop.Y - MidSideBottom.Y))

            ' dAngle is the wedge at FUDartPoint between the two crossing points; P0 is then
            ' MidFStyleline turned by -dAngle about FUDartPoint at the same distance.
            dAngle = CalcAngle(FUDartPoint, MidSideTop, MidSideBottom)

            LegLength = LINELENGTH(FUDartPoint, MidFStyleline)
            LinePt(FUDartPoint, MidFStyleline, LegLength, -dAngle, P0)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            ' SideDartCenter becomes the midpoint of P0 and MidFStyleline, and SideDartPt sits 0.5
            ' from FUDartPoint toward it; both dart legs run from SideDartPt, and TrueSideDartEnd
            ' receives all four points.
            LocateMid(P0, MidFStyleline, SideDartCenter)
            Locate(FUDartPoint, SideDartCenter, 0.5, SideDartPt)
            DrawDartLeg(SideDartPt, P0)
            DrawDartLeg(SideDartPt, MidFStyleline)
            TrueSideDartEnd(SideDartCenter, SideDartPt, P0, MidFStyleline)
            AddLineBP(P0, ArmscyeTop)
            FilledRectangleMarking(MidFStyleline)
            AddLineBP(WaistRightDart, MidFStyleline)
            FilledRectangleMarking(WaistRightDart)

            ' Example: FrontFinLength -20 and LFDartLength 7 make -20 > -7 false, so the else
            ' branch runs: a slanted line to y = -7, then a vertical line down to -20. When the
            ' test is true, FindInt ends the slanted line at the hem and MidFStyleline.X takes the
            ' hit's x for the hemline.
            If FrontFinLength > -udtSetting.LFDartLength Then
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = -udtSetting.LFDartLength
                FindInt(WaistRightDart, dpP1, P0, P1, Int1)
                AddLineBP(WaistRightDart, Int1)
                MidFStyleline.X = Int1.X
            Else
                dpP1.X = MidFStyleline.X
                dpP1.Y = -udtSetting.LFDartLength
                AddLineBP(WaistRightDart, dpP1)
                ' The vertical continuation is skipped when the style line already ends at the hem
                ' height.
                If -udtSetting.LFDartLength <> FrontFinLength Then
                    dpP0.X = MidFStyleline.X
                    dpP0.Y = -udtSetting.LFDartLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                End If
            End If

            ' Garment type 3 closes the hem with a plain line, and type 5 does so only when
            ' ULength is 1; every other type draws a real hemline and its allowance lines.
            Select Case modLIBGlobals.giGarmentType

                Case 3

                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                Case 5
                    If udtStyle.ULength = 1 Then
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = MidFStyleline.X
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)
                    End If
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    DrawHemline(dpP0, dpP1)
                    ' Stored in gdHemLength so SheathUnderarmPanel can add this front panel's hem
                    ' to its own when it computes gdFHemline.
                    gdHemLength = LINELENGTH(dpP0, dpP1)
                    ' With a positive SeamAll, two allowance lines are drawn: one SeamAll left of
                    ' the style line running HemWidth from the hem, and one at FrontFinLength -
                    ' HemWidth from x = 0 to it.
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = MidFStyleline.X - udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = MidFStyleline.X - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - udtSetting.HemWidth
                        dpP1.X = MidFStyleline.X - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
            End Select

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, colUFront, True)

            ' The back and side panel are drafted before this label is placed; the anchor uses
            ' FUDartPoint, which neither SheathPanelStyleBack nor SheathUnderarmPanel changes.
            SheathPanelStyleBack()
            dpP0.X = FUDartPoint.X
            dpP0.Y = FUDartPoint.Y - 1
            modLIBGlobals.gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Back of the panel style; it places BUDartPoint itself instead of calling GetBackDartPoint,
    ''' draws piece 104, and ends by calling SheathUnderarmPanel, which reads the back's
    ''' BArmscyeTop, BUDartPoint, MidBStyleline and BWDart along with the front's fields.
    ''' </summary>
    Friend Sub SheathPanelStyleBack()
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)

        Depth = modStructures.udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        ' Example: gdBodyWidth 20 and udtMeas.BWidth 14 give -(20 - (7 - 0.5)) - 0.5 = -14, at
        ' height Depth.
        BUDartPoint.X = -(gdBodyWidth - (udtMeas.BWidth / 2 - 0.5)) - 0.5
        BUDartPoint.Y = Depth

        MidBStyleline.X = BUDartPoint.X
        MidBStyleline.Y = BUDartPoint.Y - 2
        ' Only the left waist point is set here; SheathUnderarmPanel sets the right one after
        ' moving BUDartPoint.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        DrawNecklineBack(BackFinLength, 104, colUBack)

        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The top armhole point goes into BArmscyeTop, so ArmscyeTop still holds the front value
        ' that SheathUnderarmPanel shifts.
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, BArmscyeTop, LArmMid, ArmscyeBottom)
        DrawUpperBackArmhole(ShoulderPt, UarmMid, BArmscyeTop)
        FilledCircleMarking(BArmscyeTop)
        ' The back piece's style edge is an arc from BArmscyeTop through a point 0.25 above
        ' BUDartPoint to BUDartPoint itself, then a straight line to the left waist point.
        dpP1.X = MidBStyleline.X
        dpP1.Y = BUDartPoint.Y + 0.25
        dpP2.X = MidBStyleline.X
        dpP2.Y = BUDartPoint.Y
        AddArcBP(BArmscyeTop, dpP1, dpP2)
        FilledCircleMarking(dpP2)
        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)

        ' Same hem test as the front, with LBDartLength and BackFinLength; the hem line for
        ' FindInt runs from -gdBodyWidth to -BHip.
        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            dpP1.X = BUDartPoint.X
            dpP1.Y = -udtSetting.LBDartLength
            FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
            MidBStyleline.X = Int1.X
        Else
            dpP1.X = MidBStyleline.X
            dpP1.Y = -udtSetting.LBDartLength
            AddLineBP(WaistLeftDart, dpP1)
            If -udtSetting.LBDartLength <> BackFinLength Then
                dpP0.X = MidBStyleline.X
                dpP0.Y = -udtSetting.LBDartLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If

        Select Case modLIBGlobals.giGarmentType

            Case 3
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BackFinLength
                    dpP1.X = MidBStyleline.X
                    dpP1.Y = BackFinLength
                    AddLineBP(dpP0, dpP1)
                End If
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)
                ' gdBHemline adds the global gdBHemlineExt to the drawn back hem length.
                gdBHemline = LINELENGTH(dpP0, dpP1) + gdBHemlineExt
                ' Back allowance lines sit SeamAll to the right of the style line, mirroring the
                ' front's lines to the left.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = MidBStyleline.X + udtSetting.SeamAll
                    dpP0.Y = BackFinLength
                    dpP1.X = MidBStyleline.X + udtSetting.SeamAll
                    dpP1.Y = BackFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BackFinLength - udtSetting.HemWidth
                    dpP1.X = MidBStyleline.X + udtSetting.SeamAll
                    dpP1.Y = BackFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, colUBack, True)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 104)
        If modStructures.udtStyle.BKickPleat Then DrawBackKickPleat(BackFinLength)

        ' Example: FChest 10 and ChestEase 2 move piece 104 by -(10 + 1) = -11 in x.
        dpP0.X = -(FChest + udtSetting.ChestEase / 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        ' Must come last: the side panel shifts back points such as BUDartPoint and MidBStyleline
        ' into its own frame, which would disturb the back piece if it were drawn afterwards.
        SheathUnderarmPanel()

    End Sub

    ''' <summary>
    ''' Builds the side panel 102 between the front and back style lines entirely from values the
    ''' two panel routines leave in shared fields; on its own it would use whatever those fields
    ''' last held.
    ''' </summary>
    Friend Sub SheathUnderarmPanel()
        modMarkings.GetLayer(iLayerNum, colLayerColor, 7)

        ' The panel's front waist point sits FWDart / 2 left of the style line, mirroring
        ' WaistRightDart on the front panel.
        WaistLeftDart.X = MidFStyleline.X - FWDart / 2
        WaistLeftDart.Y = 0

        ' The side points move by x + XOffset and y - YOffset: XOffset 0.3 and YOffset 1.2 turn a
        ' SideTop of (-9, 8) into (-8.7, 6.8).
        dpP0.X = SideTop.X + XOffset
        dpP0.Y = SideTop.Y - YOffset
        ' dPanelAngle is measured at MidSideBottom between the shifted SideTop and SideBottom,
        ' then used to turn the shifted armhole points about MidSideBottom.
        dPanelAngle = CalcAngle(MidSideBottom, dpP0, SideBottom)
        ArmscyeTop.X = ArmscyeTop.X + XOffset
        ArmscyeTop.Y = ArmscyeTop.Y - YOffset
        ' LArmMid is rebuilt 0.25 right of FArmDepth before the shift, rather than taken from any
        ' earlier armhole calculation.
        LArmMid.X = FArmDepth.X + 0.25 + XOffset
        LArmMid.Y = FArmDepth.Y - YOffset
        FArmDepth.X = FArmDepth.X + XOffset
        FArmDepth.Y = FArmDepth.Y - YOffset
        LegLength = LINELENGTH(MidSideBottom, ArmscyeTop)
        LinePt(MidSideBottom, ArmscyeTop, LegLength, dPanelAngle, ArmscyeTop)
        LegLength = LINELENGTH(MidSideBottom, LArmMid)
        LinePt(MidSideBottom, LArmMid, LegLength, dPanelAngle, LArmMid)
        LegLength = LINELENGTH(MidSideBottom, FArmDepth)
        LinePt(MidSideBottom, FArmDepth, LegLength, dPanelAngle, FArmDepth)

        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        ' gdFArmBot is the length of the panel's armhole arc, and gdFArmLength adds it to the
        ' global gdFArmTop.
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot
        FilledRectangleMarking(ArmscyeTop)

        ' The panel's front edge is an arc from MidFStyleline through MidSideBottom up to the
        ' turned ArmscyeTop, matching the style line of the front panel.
        AddArcBP(MidFStyleline, MidSideBottom, ArmscyeTop)
        FilledRectangleMarking(MidFStyleline)
        AddLineBP(WaistLeftDart, MidFStyleline)
        FilledRectangleMarking(WaistLeftDart)

        ' Same hem test as the front panel, starting from the panel's left waist point;
        ' MidFStyleline.X may again be replaced by the hit's x.
        If FrontFinLength > -udtSetting.LFDartLength Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            dpP1.X = MidFStyleline.X
            dpP1.Y = -udtSetting.LFDartLength
            FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
            MidFStyleline.X = Int1.X
        Else
            dpP1.X = MidFStyleline.X
            dpP1.Y = -udtSetting.LFDartLength
            AddLineBP(WaistLeftDart, dpP1)
            If -udtSetting.LFDartLength <> FrontFinLength Then
                dpP0.X = MidFStyleline.X
                dpP0.Y = -udtSetting.LFDartLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If

        ' CalcBackArmDepth runs with the back's BSideWaist; XOffset is then reused as the x gap
        ' from the back arm depth to the shifted FArmDepth, e.g. -9 - (-12) = 3, and the back
        ' points move by it so BArmDepth.X equals FArmDepth.X.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        XOffset = FArmDepth.X - BArmDepth.X
        BArmscyeTop.X = BArmscyeTop.X + XOffset
        BArmscyeTop.Y = BArmscyeTop.Y
        BArmDepth.X = BArmDepth.X + XOffset
        BUDartPoint.X = BUDartPoint.X + XOffset
        MidBStyleline.X = MidBStyleline.X + XOffset
        ' The right waist point is set from the moved BUDartPoint, BWDart / 2 to its right.
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        dpP1.X = BArmscyeTop.X
        dpP1.Y = BArmscyeTop.Y - 0.25
        ' The panel's back armhole is an arc from BArmscyeTop through a point 0.25 below it to
        ' FArmDepth; its length goes to gdBArmBot and, with gdBArmTop, to gdBArmLength.
        AddArcBP(BArmscyeTop, dpP1, FArmDepth)
        gdBArmBot = LENGTHOFARC(BArmscyeTop, dpP1, FArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(BArmscyeTop)

        ' The panel's back edge repeats the back piece's arc from BArmscyeTop through a point 0.25
        ' above BUDartPoint, using the moved MidBStyleline.
        dpP1.X = MidBStyleline.X
        dpP1.Y = BUDartPoint.Y + 0.25
        dpP2.X = MidBStyleline.X
        dpP2.Y = BUDartPoint.Y
        AddArcBP(BArmscyeTop, dpP1, dpP2)
        FilledCircleMarking(dpP2)
        dpP0.X = MidBStyleline.X
        dpP0.Y = BUDartPoint.Y
        AddLineBP(dpP0, WaistRightDart)
        dpP0.X = BUDartPoint.X + BWDart / 2
        dpP0.Y = 0
        FilledCircleMarking(dpP0)

        ' The back side of the panel is tested with FrontFinLength and LBDartLength, so both sides
        ' of the panel end at the front hem height.
        If FrontFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = FrontFinLength
            P1.X = -BHip
            P1.Y = FrontFinLength
            dpP1.X = MidBStyleline.X
            dpP1.Y = -udtSetting.LBDartLength
            FindInt(WaistRightDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
            MidBStyleline.X = Int1.X
        Else
            dpP1.X = BUDartPoint.X
            dpP1.Y = -udtSetting.LBDartLength
            AddLineBP(WaistRightDart, dpP1)
            If -udtSetting.LBDartLength <> FrontFinLength Then
                dpP0.X = MidBStyleline.X
                dpP0.Y = -udtSetting.LBDartLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If

        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y - 2
        dpP1.X = FArmDepth.X
        dpP1.Y = FrontFinLength + 2
        DrawGrainline(dpP0, dpP1)
        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y - 2
        modLIBGlobals.gsPieceName = "Side Panel"
        DrawText(dpP0, 102)

        Select Case modLIBGlobals.giGarmentType

            Case 3

                dpP0.X = MidBStyleline.X
                dpP0.Y = FrontFinLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = MidBStyleline.X
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                End If
            Case Else
                dpP0.X = MidBStyleline.X
                dpP0.Y = FrontFinLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = FrontFinLength
                DrawHemline(dpP0, dpP1)
                ' gdFHemline sums the panel's hem, the front panel's gdHemLength and the global
                ' gdFHemlineExt.
                gdFHemline = LINELENGTH(dpP0, dpP1) + gdHemLength + gdFHemlineExt
                ' With a positive SeamAll, allowance lines go SeamAll outside each style line and
                ' across at FrontFinLength - HemWidth between them.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = MidFStyleline.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidFStyleline.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = MidBStyleline.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidBStyleline.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = MidBStyleline.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth
                    dpP1.X = MidFStyleline.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, colUSFront, True)
        ' Example: an FHip of 9 makes FSideHip.X -9, so piece 102 moves by -3 in x.
        dpP0.X = FSideHip.X / 3
        dpP0.Y = 0

        SeparatePieces(102, dpP0)

    End Sub

    Friend Sub SheathPrincessPanelFront()
        Try
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            ' The spacing is computed directly rather than through GetFrontDartWidth: FHip 10 and
            ' FWaist 7 give (10 - 0.75 - 7) / 2 = 1.125.
            FWDart = (FHip - 0.75 - FWaist) / 2
            Depth = modStructures.udtMeas.Cf / 3 * 2

            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            If modStructures.udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
            ' The second line's waist points are the first pair moved 3 left; its apex
            ' SideFUDartPoint is 3 left of FUDartPoint and UFDartLength + 1 lower.
            SideWaistLeftDart.X = FUDartPoint.X - 3 - FWDart / 2
            SideWaistLeftDart.Y = 0
            SideWaistRightDart.X = FUDartPoint.X - 3 + FWDart / 2
            SideWaistRightDart.Y = 0

            SideFUDartPoint.X = FUDartPoint.X - 3
            SideFUDartPoint.Y = FUDartPoint.Y - modStructures.udtSetting.UFDartLength - 1

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            ' As in the shoulder princess, ArmscyeTop takes the turned ArmscyeBottom, so the upper
            ' armhole is drawn from turned points.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            AddLineBP(NeckPt, ShoulderRight)
            DrawBustPt()
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            GetLayer(iLayerNum, colLayerColor, 7)

            AddLineBP(ShoulderLeft, ShoulderPt)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The centre panel's grainline sits 1.5 left of the left waist point and runs to
            ' FrontFinLength + 3.
            dpP0.X = WaistLeftDart.X - 1.5
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' The second line, from the turned ArmscyeBottom to SideFUDartPoint and down to its
            ' right waist point, closes the centre panel; after the GetLayer call with 5 the line
            ' is drawn again ending at the left waist point, for the side piece.
            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            AddLineBP(SideFUDartPoint, SideWaistRightDart)
            FilledRectangleMarking(ArmscyeBottom)
            FilledRectangleMarking(SideFUDartPoint)

            GetLayer(iLayerNum, colLayerColor, 5)

            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            FilledRectangleMarking(SideFUDartPoint)
            AddLineBP(SideFUDartPoint, SideWaistLeftDart)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            dpP0.X = FSideWaist.X + 0.5
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            ' The panel skirt receives both apexes and both pairs of waist points so it can
            ' continue both lines below the waist.
            If modLIBGlobals.giGarmentType <> 5 Then DrawSheathPrincessPanelFrontSkirt(FUDartPoint, SideFUDartPoint, WaistRightDart, SideWaistRightDart, WaistLeftDart, SideWaistLeftDart, FSideWaist, FHip)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = SideWaistRightDart.X + 0.5
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Front Center Panel"
            DrawText(dpP0, 102)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Side Front"
            DrawText(dpP0, 103)

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, colUFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, colUSFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(103, colUSSFront, True)

            ' 102 moves by the returned front offset and 103 a further 5 left.
            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
            dpP0.X = dpP0.X - 5
            SeparatePieces(103, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Back with two princess lines, from the shoulder dart through BUDartPoint and from ArmscyeTop
    ''' through a point 3 to its right, giving Back (104), Back Center Panel (105) and Side Back
    ''' (106).
    ''' </summary>
    Friend Sub SheathPrincessPanelBack()
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        Depth = modStructures.udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        DrawNecklineBack(BackFinLength, 104, colUBack)

        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        ' Computed directly like the front panel: BHip 10 and BWaist 7 give 1.125.
        BWDart = (BHip - 0.75 - BWaist) / 2

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        ' Unlike the front, the second line is 3 to the right of BUDartPoint and at the same
        ' height.
        SideWaistLeftDart.X = BUDartPoint.X + 3 - BWDart / 2
        SideWaistLeftDart.Y = 0
        SideWaistRightDart.X = BUDartPoint.X + 3 + BWDart / 2
        SideWaistRightDart.Y = 0

        SideBUDartPoint.X = BUDartPoint.X + 3
        SideBUDartPoint.Y = BUDartPoint.Y

        ' CalcBackArmDepth and CalcBackShoulderDarts run before CalcBackArmhole and before the
        ' dart globals are drawn.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        CalcBackShoulderDarts()

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        ' The centre panel's grainline is 1 right of the right waist point.
        dpP0.X = WaistRightDart.X + 1
        dpP0.Y = BArmDepth.Y
        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' The line from ArmscyeTop to SideBUDartPoint is drawn on both sides of the GetLayer call
        ' with 6, once to each of its waist points, so the centre panel and the side back each get
        ' a closed edge.
        AddLineBP(ArmscyeTop, SideBUDartPoint)
        FilledCircleMarking(ArmscyeTop)
        AddLineBP(SideBUDartPoint, SideWaistLeftDart)

        GetLayer(iLayerNum, colLayerColor, 6)

        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistRightDart)
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        DrawSheathBackSideseam(BArmDepth, BSideWaist)
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)
        If modLIBGlobals.giGarmentType <> 5 Then DrawSheathPrincessPanelBackSkirt(BUDartPoint, SideBUDartPoint, WaistRightDart, SideWaistRightDart, WaistLeftDart, SideWaistLeftDart, BSideWaist, BHip)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BUDartPoint.Y + 1
        modLIBGlobals.gsPieceName = "Back Center Panel"
        DrawText(dpP0, 105)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        modLIBGlobals.gsPieceName = "Side Back"
        DrawText(dpP0, 106)

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, colUBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(105, colUSBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(106, colUSSBack, True)

        'Place SideBack
        GetSeparatePiecesBackOffset(dpP0)
        ' Pieces are placed in the order 106, 105, 104, each 5 further left; gdSideBackXOffset
        ' records piece 106's x and gdBackXOffset piece 104's.
        SeparatePieces(106, dpP0)

        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 5
        SeparatePieces(105, dpP0)
        dpP0.X = dpP0.X - 5
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Off-shoulder armhole princess front; after placing its pieces it chooses the back by
    ''' udtStyle.BDarts: 6 calls SheathOffShoulderArmscyePrincessBack, 5 calls
    ''' SheathOffShoulderPrincessBack, and any other value calls
    ''' modSheathsFormal.SheathOffShoulderBack.
    ''' </summary>
    Friend Sub SheathOffShoulderArmscyePrincessFront()
        Try

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip)
            Depth = modStructures.udtMeas.Cf / 3 * 2

            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            If modStructures.udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
            ' No CalcFrontShoulderPt call is made here; NeckPt and ShoulderPt go to
            ' FrontOffShoulderNeckline as they stand after CalcNeckline and
            ' CalcNeckShoulderPoints.
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            FrontOffShoulderNeckline(NeckPt, ShoulderPt, FrontFinLength, 100, colUFront)

            ' Example: Cf 15, Depth 10, FChestLevel 0 and BustAdj 0.25 give ArmscyeTop.Y = (15 -
            ' 10) / 2 + 10 + 0 + 0.5 = 13; its x is 0.375 right of the global front shoulder point
            ' less FChestWidth.
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel + BustAdj * 2
            ' UarmMid sits 0.25 from ShoulderPt toward ArmscyeTop and is dropped 0.05 so the upper
            ' armhole arc bends slightly.
            Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
            UarmMid.Y = UarmMid.Y - 0.05
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            ' The global gdFShLth records the straight neck-to-shoulder length of this
            ' off-shoulder front.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            AddLineBP(NeckPt, ShoulderPt)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            AddLineBP(ArmscyeTop, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            ' Type 3 closes the waist from the right waist point to x = 0 unless ULength is 4, and
            ' type 5 only when ULength is 1; in the other cases a skirt is drawn further down
            ' instead.
            Select Case modLIBGlobals.giGarmentType
                Case 3
                    If modStructures.udtStyle.ULength <> 4 Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
                Case 5
                    If modStructures.udtStyle.ULength = 1 Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
            End Select
            GetLayer(iLayerNum, colLayerColor, 7)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            ' Mirrors the choice above for the side piece: a skirt for type 3 with ULength 4 and
            ' for types other than 3 and 5, otherwise a plain waist line to FSideWaist where one
            ' is drawn at all.
            Select Case modLIBGlobals.giGarmentType
                Case 3
                    Select Case modStructures.udtStyle.ULength
                        Case 4
                            DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        Case Else
                            AddLineBP(WaistLeftDart, FSideWaist)
                    End Select
                Case 5
                    If modStructures.udtStyle.ULength = 1 Then
                        AddLineBP(WaistLeftDart, FSideWaist)
                    End If
                Case Else
                    DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End Select
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, colUFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, colUSFront, True)

            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

            ' The back is chosen and drafted only after both front pieces have been placed.
            Select Case modStructures.udtStyle.BDarts
                Case 6
                    SheathOffShoulderArmscyePrincessBack()
                Case 5
                    SheathOffShoulderPrincessBack()
                Case Else
                    modSheathsFormal.SheathOffShoulderBack()
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Off-shoulder back with an armhole princess line through BUDartPoint; no GetLayer call comes
    ''' before BackOffShoulderNeckline, and layer 2 is selected only after it.
    ''' </summary>
    Friend Sub SheathOffShoulderArmscyePrincessBack()
        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)

        Depth = modStructures.udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        ' CalcBackArmDepth and CalcBackShoulderDarts both run before the neckline call.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        CalcBackShoulderDarts()

        BackOffShoulderNeckline(NeckPt, ShoulderPt, BackFinLength, 104, colUBack)

        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        ' Example: shoulder y 16, BArmDepth.Y 10 and BChestLevel 0 give ArmscyeTop.Y = 16 - 3 =
        ' 13, halfway down; its x is 0.01 left of the first UarmMid.
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X - 0.01
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        ' The top edge is an arc from NeckPt through P2, 0.25 from ShoulderPt toward gdpBShldPt
        ' and lifted 0.05, to ShoulderPt.
        Locate(ShoulderPt, gdpBShldPt, 0.25, P2)
        P2.Y = P2.Y + 0.05
        AddArcBP(NeckPt, P2, ShoulderPt)
        ' UarmMid is then replaced by a point 0.25 from ShoulderPt toward ArmscyeTop, dropped
        ' 0.05, before the upper armhole is drawn.
        Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
        UarmMid.Y = UarmMid.Y - 0.05
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        ' The princess arc's middle point sits 0.25 left of and 0.1 below ArmscyeTop; the side
        ' back uses the same middle point for its matching arc.
        dpP1.X = ArmscyeTop.X - 0.25
        dpP1.Y = ArmscyeTop.Y - 0.1

        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        ' Same waist closing rule as the front, drawn from the left waist point out to x =
        ' -gdBodyWidth.
        Select Case modLIBGlobals.giGarmentType
            Case 3
                If modStructures.udtStyle.ULength <> 4 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If
            Case 5
                If modStructures.udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If
        End Select

        GetLayer(iLayerNum, colLayerColor, 8)
        ' LArmMid is rebuilt 0.25 below ArmscyeTop before the lower armhole is drawn.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        FilledCircleMarking(ArmscyeTop)
        dpP1.X = ArmscyeTop.X - 0.25
        dpP1.Y = ArmscyeTop.Y - 0.1
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        DrawSheathBackSideseam(BArmDepth, BSideWaist)
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        If modStructures.udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        Select Case modLIBGlobals.giGarmentType
            Case 3
                Select Case modStructures.udtStyle.ULength
                    Case 4
                        DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case 5
                If modStructures.udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End Select

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        modLIBGlobals.gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, colUBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(105, colUSBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 5
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Off-shoulder shoulder-princess front; the shoulder and armhole points are turned inline as
    ''' in SheathShoulderPrincessFront, and the back is chosen by udtStyle.BDarts at the end.
    ''' </summary>
    Friend Sub SheathOffShoulderPrincessFront()
        ' Local holder for the turned shoulder point, so ShoulderPt itself keeps its unturned
        ' position.
        Dim RotatedShoulderPt As modStructures.Point2d
        Try
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip)
            Depth = modStructures.udtMeas.Cf / 3 * 2

            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            If modStructures.udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            ' The turned shoulder point goes to RotatedShoulderPt; ShoulderPt stays unturned and
            ' is used later for the shoulder line and the upper armhole.
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, RotatedShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y
            ' Both shoulder points, the split points and FrontFinLength go to
            ' FrontPrincessOffShoulderNeckline together with NeckInt1 and NeckInt2; below, the
            ' front piece's princess line starts at NeckInt2 and the side piece's at NeckInt1.
            FrontPrincessOffShoulderNeckline(RotatedShoulderPt, ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt, FrontFinLength, NeckInt1, NeckInt2)

            DrawBustPt()
            AddLineBP(NeckInt2, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            Select Case modLIBGlobals.giGarmentType
                Case 3
                    If modStructures.udtStyle.ULength <> 4 Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
                Case 5
                    If modStructures.udtStyle.ULength = 1 Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
            End Select
            GetLayer(iLayerNum, colLayerColor, 7)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' UarmMid is rebuilt 0.25 from the unturned ShoulderPt toward the turned ArmscyeTop
            ' and dropped 0.05, replacing its turned value.
            Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
            UarmMid.Y = UarmMid.Y - 0.05
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(NeckInt1, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            ' The grainline's lower end adds CfWaistDepth to FrontFinLength + 3.
            dpP1.Y = FrontFinLength + udtSetting.CfWaistDepth + 3
            DrawGrainline(dpP0, dpP1)
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            Select Case modLIBGlobals.giGarmentType
                Case 3
                    Select Case modStructures.udtStyle.ULength
                        Case 4
                            DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        Case Else
                            AddLineBP(WaistLeftDart, FSideWaist)
                    End Select
                Case 5
                    If modStructures.udtStyle.ULength = 1 Then
                        AddLineBP(WaistLeftDart, FSideWaist)
                    End If
                Case Else
                    DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End Select

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, colUFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, colUSFront, True)

            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
            Select Case modStructures.udtStyle.BDarts
                Case 6
                    SheathOffShoulderArmscyePrincessBack()
                Case 5
                    SheathOffShoulderPrincessBack()
                Case Else
                    modSheathsFormal.SheathOffShoulderBack()
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Off-shoulder shoulder-princess back; BackPrincessOffShoulderNeckline receives BUDartPoint
    ''' and fills the start points, NeckInt1 for the back piece and NeckInt2 for the side back.
    ''' </summary>
    Friend Sub SheathOffShoulderPrincessBack()
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)

        Depth = modStructures.udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        ' CalcBackShoulderDarts runs before the neckline, and CalcBackArmDepth before
        ' CalcBackArmhole.
        CalcBackShoulderDarts()
        BackPrincessOffShoulderNeckline(BUDartPoint, NeckPt, ShoulderPt, BackFinLength, NeckInt1, NeckInt2)
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        AddLineBP(NeckInt1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        Select Case modLIBGlobals.giGarmentType
            Case 3
                If modStructures.udtStyle.ULength <> 4 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If
            Case 5
                If modStructures.udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If
        End Select
        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(ShoulderPt, NeckPt)
        AddLineBP(NeckInt2, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        ' The upper armhole is a straight line from ShoulderPt to ArmscyeTop here, and its
        ' straight length is stored in gdBArmTop.
        AddLineBP(ShoulderPt, ArmscyeTop)
        gdBArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        AddLineBP(BUDartPoint, WaistRightDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        DrawSheathBackSideseam(BArmDepth, BSideWaist)
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        ' The grainline's lower end adds CbWaistDepth to BackFinLength + 3.
        dpP1.Y = BackFinLength + udtSetting.CbWaistDepth + 3
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        modLIBGlobals.gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' Waist darts and the skirt are added after the labels in this routine.
        If modStructures.udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        Select Case modLIBGlobals.giGarmentType
            Case 3
                Select Case modStructures.udtStyle.ULength
                    Case 4
                        DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                    Case Else
                        AddLineBP(WaistRightDart, BSideWaist)
                End Select
            Case 5
                If modStructures.udtStyle.ULength = 1 Then
                    AddLineBP(WaistRightDart, BSideWaist)
                End If
            Case Else
                DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End Select

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, colUBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(105, colUSBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        ' Piece 104 goes 6 left of the side back here, not 7.
        dpP0.X = dpP0.X - 6
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Victorian front: four pieces, Center Front (100), Front (101), Mid Side Front (102) and Side
    ''' Front (103), with curved seams from shoulder and armhole down to the waist and straight
    ''' panel lines from the waist to the hem; SheathVictorianBack is called at the end.
    ''' </summary>
    Friend Sub SheathVictorianFront()
        Dim ArmscySideBottom As modStructures.Point2d
        Dim SideWaistCenter As modStructures.Point2d
        Dim CfDart As modStructures.Point2d
        Dim FSideHem As modStructures.Point2d
        Dim LSideHem As modStructures.Point2d
        Dim IntC As modStructures.Point2d
        Dim IntS As modStructures.Point2d
        Dim IntB As modStructures.Point2d
        Dim IntL As modStructures.Point2d
        ' These locals hide the module fields of the same names, so CalcBodiceSideBustDart's side
        ' waist outputs stay inside this routine.
        Dim SideWaistLeftDart As modStructures.Point2d
        Dim SideWaistRightDart As modStructures.Point2d

        Try

            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            ' Depth is set here but FArmDepth and the side points come from CalcSheathSideBustDart
            ' on the next line.
            Depth = modStructures.udtMeas.Cf / 3 * 2

            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' The waist points come from CalcBodiceSideBustDart; half the waist dart's angle at
            ' FUDartPoint is then added to SideDartAngle, e.g. 10 and 6 give 13, before the
            ' neckline and CalcUpperFrontDarts use it.
            modDartCalculations.CalcBodiceSideBustDart(WaistLeftDart, WaistRightDart, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, SideWaistLeftDart, SideWaistRightDart)
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeftDart, WaistRightDart)
            SideDartAngle = SideDartAngle + (WaistDartAngle / 2)

            GetLayer(iLayerNum, colLayerColor, 1)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            ' FSideWaist is moved along an arc from the left waist point through a point 0.25 left
            ' of it; LegLength is FWaist less the distance from x = 0 to WaistRightDart, so FWaist
            ' 7 and WaistRightDart.X -2 give 5.
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            LegLength = FWaist - CDbl(System.Math.Abs(WaistRightDart.X))
            LocatePtArc(WaistLeftDart, dpP1, FSideWaist, LegLength, FSideWaist)

            ' The side hem point sits 0.5 left of and 1.5 below the side waist; it is the far end
            ' of the hem curve used for the panel lines.
            FSideHem.X = FSideWaist.X - 0.5
            FSideHem.Y = FSideWaist.Y - 1.5

            AddLineBP(FUDartPoint, gdpNeckBottom)
            ' CfDart sits halfway between x = 0 and WaistRightDart on the waist; the Center Front
            ' edge is an arc from FUDartPoint through a point 0.25 above CfDart.
            CfDart.X = WaistRightDart.X / 2
            CfDart.Y = WaistRightDart.Y
            dpP1.X = CfDart.X
            dpP1.Y = CfDart.Y + 0.25
            AddArcBP(FUDartPoint, dpP1, CfDart)

            Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            DrawDiamondMarking(FUDartPoint)
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = gdpNeckBottom.Y - 4

            modLIBGlobals.gsPieceName = "Center Front"
            DrawStyleText(dpP0, 100)

            GetLayer(iLayerNum, colLayerColor, 3)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            AddLineBP(NeckPt, ShoulderRight)
            ' The Front piece's edges: shoulder from NeckPt to ShoulderRight, a line from
            ' gdpNeckTop to FUDartPoint and the same arc down to CfDart that the Center Front
            ' uses.
            AddLineBP(gdpNeckTop, FUDartPoint)
            dpP1.X = CfDart.X
            dpP1.Y = CfDart.Y + 0.25
            AddArcBP(FUDartPoint, dpP1, CfDart)
            ' WaistLeftDart is reused as the point a third of the way from CfDart to FSideWaist: a
            ' span of 6 puts it 2 from CfDart.
            LegLength = LINELENGTH(FSideWaist, CfDart)
            Locate(CfDart, FSideWaist, LegLength / 3, WaistLeftDart)
            ' P0 is made 0.25 from ShoulderRight toward NeckPt and then turned by -gdRAngle about
            ' ShoulderRight at the same 0.25, giving the middle point of the curved seam from
            ' ShoulderRight down to the new WaistLeftDart.
            Locate(ShoulderRight, NeckPt, 0.25, P0)
            LinePt(ShoulderRight, P0, 0.25, -gdRAngle, P0)
            AddArcBP(ShoulderRight, P0, WaistLeftDart)
            dpP0.X = WaistLeftDart.X + 0.25
            dpP0.Y = WaistLeftDart.Y
            DrawMarkings(WaistLeftDart, dpP0)

            DrawDiamondMarking(FUDartPoint)
            dpP0.X = gdpNeckTop.X - 1
            dpP0.Y = gdpNeckTop.Y - 0.5
            dpP1.X = gdpNeckTop.X - 1
            dpP1.Y = FArmDepth.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = gdpNeckTop.X - 1
            dpP0.Y = gdpNeckBottom.Y - 3
            modLIBGlobals.gsPieceName = "Front"
            DrawText(dpP0, 101)

            GetLayer(iLayerNum, colLayerColor, 7)

            ' The Mid Side Front repeats the same curved seam and marks it with a notch pointing
            ' the opposite way (-0.25).
            AddLineBP(ShoulderPt, ShoulderRight)
            AddArcBP(ShoulderRight, P0, WaistLeftDart)
            dpP0.X = WaistLeftDart.X - 0.25
            dpP0.Y = WaistLeftDart.Y
            DrawMarkings(WaistLeftDart, dpP0)
            ' ArmscySideBottom is the midpoint of the lower armhole arc and SideWaistCenter the
            ' midpoint of the waist from WaistLeftDart to FSideWaist; the curved seam between the
            ' two side pieces joins them.
            LocateMidArc(ArmscyeBottom, LArmMid, FArmDepth, ArmscySideBottom)

            LocateMid(WaistLeftDart, FSideWaist, SideWaistCenter)

            dpP1.X = SideWaistCenter.X - 0.1
            dpP1.Y = SideWaistCenter.Y + 0.25

            AddArcBP(ArmscySideBottom, dpP1, SideWaistCenter)
            DrawTriangleMarking(SideWaistCenter)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            ' P0 starts half the lower-armhole arc length plus 0.25 from FArmDepth; if that puts
            ' it below ArmscySideBottom it is moved to half minus 0.25 instead, so it stays on the
            ' ArmscyeBottom side of the split.
            LegLength = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            LocatePtArc(FArmDepth, LArmMid, ArmscyeBottom, LegLength / 2 + 0.25, P0)
            If P0.Y < ArmscySideBottom.Y Then LocatePtArc(FArmDepth, LArmMid, ArmscyeBottom, LegLength / 2 - 0.25, P0)
            AddArcBP(ArmscySideBottom, P0, ArmscyeBottom)

            dpP0.X = ArmscySideBottom.X + 1
            dpP0.Y = gdpNeckTop.Y - 0.5
            dpP1.X = ArmscySideBottom.X + 1
            dpP1.Y = FArmDepth.Y
            DrawGrainline(dpP0, dpP1)
            dpP0.X = ArmscySideBottom.X + 1
            dpP0.Y = gdpNeckBottom.Y - 3
            modLIBGlobals.gsPieceName = "Mid Side Front"
            DrawText(dpP0, 102)

            GetLayer(iLayerNum, colLayerColor, 5)
            ' LArmMid is reset 0.25 right of FArmDepth before the Side Front's part of the armhole
            ' is drawn.
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            AddArcBP(ArmscySideBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            dpP1.X = SideWaistCenter.X - 0.1
            dpP1.Y = SideWaistCenter.Y + 0.25

            AddArcBP(ArmscySideBottom, dpP1, SideWaistCenter)
            DrawTriangleMarking(SideWaistCenter)

            Locate(FUDartPoint, gdpNeckTop, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            dpP0.X = FSideWaist.X - 0.05
            dpP0.Y = FSideWaist.Y + 0.25
            ' The sideseam length is kept in the global gdFSideseamLength, which
            ' SheathVictorianBack uses to place its arm depth.
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            FilledCircleMarking(FSideWaist)

            dpP0.X = ArmscySideBottom.X
            dpP0.Y = ArmscySideBottom.Y - 2
            dpP1.X = ArmscySideBottom.X
            dpP1.Y = SideWaistCenter.Y + 3
            DrawGrainline(dpP0, dpP1)
            dpP0.X = ArmscySideBottom.X - 1
            dpP0.Y = ArmscySideBottom.Y - 2
            modLIBGlobals.gsPieceName = "Side Front"
            DrawText(dpP0, 103)

            'Draw Victorian Front Side Seam

            dpP1.X = FSideHem.X + 0.25
            dpP1.Y = FSideHem.Y
            ' LSideHem is the hem at x = 0; FSideHem, dpP1 and LSideHem define the hem curve
            ' shared by all four pieces.
            LSideHem.X = 0
            LSideHem.Y = FrontFinLength
            ' Each panel line is extended 20 straight down from its waist point and FindArcInt
            ' intersects it with the hem curve, giving IntC from CfDart, IntS from WaistLeftDart
            ' and IntB from SideWaistCenter.
            dpP0.X = CfDart.X
            dpP0.Y = CfDart.Y - 20
            FindArcInt(CfDart, dpP0, FSideHem, dpP1, LSideHem, IntC, IntL, lReturnVal)
            dpP0.X = WaistLeftDart.X
            dpP0.Y = WaistLeftDart.Y - 20
            FindArcInt(WaistLeftDart, dpP0, FSideHem, dpP1, LSideHem, IntS, IntL, lReturnVal)
            dpP0.X = SideWaistCenter.X
            dpP0.Y = SideWaistCenter.Y - 20
            FindArcInt(SideWaistCenter, dpP0, FSideHem, dpP1, LSideHem, IntB, IntL, lReturnVal)

            ' Each layer block draws the two panel lines that bound one piece plus that piece's
            ' stretch of hem between the intersections, so every piece is closed from waist to
            ' hem.
            GetLayer(iLayerNum, colLayerColor, 1)
            AddLineBP(CfDart, IntC)
            dpP1.X = CfDart.X
            dpP1.Y = FrontFinLength
            AddLineBP(LSideHem, IntC)

            GetLayer(iLayerNum, colLayerColor, 3)
            AddLineBP(CfDart, IntC)
            AddLineBP(WaistLeftDart, IntS)
            AddLineBP(IntC, IntS)

            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(WaistLeftDart, IntS)
            AddLineBP(SideWaistCenter, IntB)
            AddLineBP(IntB, IntS)

            GetLayer(iLayerNum, colLayerColor, 5)
            dpP0.X = FSideHem.X
            dpP0.Y = FSideHem.Y + 0.25
            AddLineBP(FSideWaist, FSideHem)
            AddLineBP(SideWaistCenter, IntB)
            AddLineBP(IntB, FSideHem)

            GetLayer(iLayerNum, colLayerColor, 1)

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, colUFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(101, colUCFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, colUSFront, True)
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(103, colUSSFront, True)

            ' Pieces 101, 102 and 103 move 4, 8 and 12 to the left; piece 100 stays in place.
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(101, dpP0)

            dpP0.X = -8
            dpP0.Y = 0
            SeparatePieces(102, dpP0)

            dpP0.X = -12
            dpP0.Y = 0
            SeparatePieces(103, dpP0)

            ' The back reads BHip and BackFinLength as this routine's GetHip and GetSkirtFinLength
            ' calls left them, and gdFSideseamLength as set above.
            SheathVictorianBack()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Victorian back: four pieces, Back (104), Center Back (107), Mide Side Back (105) and Side
    ''' Back (106); all upper points are turned about BUDartPoint to close the waist dart before the
    ''' curved seams are drawn.
    ''' </summary>
    Friend Sub SheathVictorianBack()
        Dim MidSideWaist As modStructures.Point2d
        Dim CbDart As modStructures.Point2d
        Dim SideWaistCenter As modStructures.Point2d
        Dim LSideHem As modStructures.Point2d
        Dim IntC As modStructures.Point2d
        Dim IntS As modStructures.Point2d
        Dim IntB As modStructures.Point2d
        Dim IntL As modStructures.Point2d
        Dim CbNeckTop As modStructures.Point2d
        Dim CbNeckArcPt As modStructures.Point2d

        giBBodySide = 0
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)

        ' BHip is not reloaded here, so it keeps the value from the last GetHip call, which
        ' SheathVictorianFront makes just before calling this routine.
        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' BArmDepth is moved Armdrop toward BSideWaist before CalcBackArmhole takes it.
        Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)
        DrawNecklineBack(BackFinLength, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)
        ' BNeckPt is placed 2 from the back shoulder point toward the back neck point.
        Locate(gdpBShldPt, gdpBNeckPt, 2, BNeckPt)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        ' BUDartPoint is raised to ArmscyeTop's height only after the waist points have used its
        ' x.
        BUDartPoint.Y = ArmscyeTop.Y

        ' dAngle is the waist dart's angle at the raised BUDartPoint; each upper point keeps its
        ' distance from BUDartPoint and is turned by -dAngle.
        dAngle = CalcAngle(BUDartPoint, WaistLeftDart, WaistRightDart)
        LegLength = LINELENGTH(BUDartPoint, BNeckPt)
        LinePt(BUDartPoint, BNeckPt, LegLength, -dAngle, BNeckPt)
        LegLength = LINELENGTH(BUDartPoint, ShoulderPt)
        LinePt(BUDartPoint, ShoulderPt, LegLength, -dAngle, ShoulderPt)
        LegLength = LINELENGTH(BUDartPoint, UarmMid)
        LinePt(BUDartPoint, UarmMid, LegLength, -dAngle, UarmMid)
        LegLength = LINELENGTH(BUDartPoint, ArmscyeTop)
        LinePt(BUDartPoint, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
        LegLength = LINELENGTH(BUDartPoint, LArmMid)
        LinePt(BUDartPoint, LArmMid, LegLength, -dAngle, LArmMid)
        LegLength = LINELENGTH(BUDartPoint, BArmDepth)
        LinePt(BUDartPoint, BArmDepth, LegLength, -dAngle, BArmDepth)
        LocateMid(BNeckPt, ShoulderPt, ShoulderLeft)

        ' Example: gdBodyWidth 20, WaistLeftDart.X -16 and BWaist 8 give LegLength 8 - (20 - 16) =
        ' 4, the arc length from the right waist point to the side waist; the side waist is then
        ' turned by -dAngle too.
        dpP1.X = BSideWaist.X - 0.25
        dpP1.Y = BSideWaist.Y + 0.05
        LegLength = BWaist - CDbl(gdBodyWidth - System.Math.Abs(CDbl(WaistLeftDart.X)))
        LocatePtArc(WaistRightDart, dpP1, BSideWaist, LegLength, BSideWaist)
        LegLength = LINELENGTH(BUDartPoint, BSideWaist)
        LinePt(BUDartPoint, BSideWaist, LegLength, -dAngle, BSideWaist)

        BSideHem.X = BSideWaist.X + 0.5
        BSideHem.Y = BSideWaist.Y - 1.5
        ' A BNeckDepth above 6 is capped at 6 by writing into udtSetting itself, so the capped
        ' value remains after this routine returns.
        If udtSetting.BNeckDepth > 6 Then udtSetting.BNeckDepth = 6
        Cb = udtMeas.Cb - udtSetting.BNeckDepth
        GetLayer(iLayerNum, colLayerColor, 2)
        ' The neck arc starts at (-gdBodyWidth, Cb) through a point 0.5 in; FindArcInt intersects
        ' the vertical line BTorsoDartPosition / 2 + 1 in from the body edge with the arc to
        ' BNeckPt, giving CbNeckTop.
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = Cb
        P0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition / 2 - 1)
        P0.Y = 0
        P1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition / 2 - 1)
        P1.Y = BUDartPoint.Y + 5
        FindArcInt(P0, P1, dpP0, dpP1, BNeckPt, CbNeckTop, CbNeckArcPt, lReturnVal)
        ' CbNeckArcPt is placed 0.25 past CbNeckTop along the neck arc; if it lands left of
        ' CbNeckTop the arc is walked from BNeckPt with a negative length instead.
        LegLength = LENGTHOFARC(dpP0, dpP1, CbNeckTop)
        LocatePtArc(dpP0, dpP1, BNeckPt, LegLength + 0.25, CbNeckArcPt)
        If CbNeckArcPt.X < CbNeckTop.X Then
            LocatePtArc(BNeckPt, dpP1, dpP0, -(LegLength + 0.25), CbNeckArcPt)
        End If
        AddArcBP(dpP0, dpP1, CbNeckTop)
        ' CbDart sits BTorsoDartPosition / 2 in from the body edge at waist height; the Center
        ' Back edge is an arc from CbNeckTop through a point 0.25 above it.
        CbDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition / 2)
        CbDart.Y = WaistLeftDart.Y
        dpP1.X = CbDart.X
        dpP1.Y = CbDart.Y + 0.25
        AddArcBP(CbNeckTop, dpP1, CbDart)
        DrawDiamondMarking(CbDart)
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbNeckTop.Y - 2
        modLIBGlobals.gsPieceName = "Center Back"
        DrawText(dpP0, 104)

        'Draw Back Center Side Seam
        GetLayer(iLayerNum, colLayerColor, 4)
        dpP1.X = CbDart.X
        dpP1.Y = CbDart.Y + 0.25
        AddArcBP(CbNeckTop, dpP1, CbDart)
        DrawDiamondMarking(CbDart)
        AddLineBP(BNeckPt, ShoulderLeft)
        AddArcBP(CbNeckTop, CbNeckArcPt, BNeckPt)

        'Place Mid Side Back
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        ' SideWaistCenter is halfway between the body edge and BSideWaist at waist height; the
        ' seam from the shoulder midpoint ShoulderLeft curves down to it.
        LocateMid(dpP0, BSideWaist, SideWaistCenter)
        dpP1.X = SideWaistCenter.X
        dpP1.Y = SideWaistCenter.Y + 0.25
        AddArcBP(ShoulderLeft, dpP1, SideWaistCenter)
        CircleMarking(SideWaistCenter)

        dpP0.X = CbNeckTop.X + 0.25
        dpP0.Y = CbNeckTop.Y - 0.5
        dpP1.X = CbNeckTop.X + 0.25
        dpP1.Y = BArmDepth.Y - 3
        DrawGrainline(dpP0, dpP1)

        dpP0.X = CbNeckTop.X + 0.5
        dpP0.Y = CbNeckTop.Y - 2
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 107)

        GetLayer(iLayerNum, colLayerColor, 8)
        'Draw Back Center Side Seam
        AddLineBP(ShoulderPt, ShoulderLeft)
        ' The upper armhole arc runs from the turned ShoulderPt through UarmMid to ArmscyeTop, and
        ' its length is stored in gdBArmTop.
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        dpP1.X = SideWaistCenter.X
        dpP1.Y = SideWaistCenter.Y + 0.25
        AddArcBP(ShoulderLeft, dpP1, SideWaistCenter)
        CircleMarking(SideWaistCenter)

        ' MidSideWaist, halfway between SideWaistCenter and BSideWaist, is where the seam from
        ' ArmscyeTop meets the waist.
        LocateMid(SideWaistCenter, BSideWaist, MidSideWaist)

        dpP1.X = MidSideWaist.X
        dpP1.Y = MidSideWaist.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, MidSideWaist)
        RectangleMarking(MidSideWaist)

        dpP0.X = SideWaistCenter.X + 2
        dpP0.Y = CbNeckTop.Y - 0.5
        dpP1.X = SideWaistCenter.X + 2
        dpP1.Y = BArmDepth.Y - 3
        DrawGrainline(dpP0, dpP1)

        dpP0.X = SideWaistCenter.X + 1.5
        dpP0.Y = CbNeckTop.Y - 0.5
        modLIBGlobals.gsPieceName = "Mide Side Back"
        DrawText(dpP0, 105)

        GetLayer(iLayerNum, colLayerColor, 6)
        ' BArmDepth is placed gdFSideseamLength from BSideWaist, so this sideseam has the same
        ' length as the front's.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        dpP1.X = MidSideWaist.X
        dpP1.Y = MidSideWaist.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, MidSideWaist)
        RectangleMarking(MidSideWaist)

        AddLineBP(BArmDepth, BSideWaist)
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = CbNeckTop.Y - 3
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BArmDepth.Y - 5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BArmDepth.X - 2.25
        dpP0.Y = BArmDepth.Y
        modLIBGlobals.gsPieceName = "Side Back"
        DrawText(dpP0, 106)


        ' The back hem curve runs from BSideHem (0.5 right of and 1.5 below BSideWaist) through a
        ' point 0.25 left of it to x = -gdBodyWidth at BackFinLength; IntC, IntS and IntB are
        ' found as on the front.
        dpP1.X = BSideHem.X - 0.25
        dpP1.Y = BSideHem.Y
        LSideHem.X = -gdBodyWidth
        LSideHem.Y = BackFinLength

        dpP0.X = CbDart.X
        dpP0.Y = CbDart.Y - 20
        FindArcInt(CbDart, dpP0, BSideHem, dpP1, LSideHem, IntC, IntL, lReturnVal)

        dpP0.X = SideWaistCenter.X
        dpP0.Y = SideWaistCenter.Y - 20
        FindArcInt(SideWaistCenter, dpP0, BSideHem, dpP1, LSideHem, IntS, IntL, lReturnVal)
        dpP0.X = MidSideWaist.X
        dpP0.Y = MidSideWaist.Y - 20
        FindArcInt(MidSideWaist, dpP0, BSideHem, dpP1, LSideHem, IntB, IntL, lReturnVal)

        ' As on the front, each layer block draws the two panel lines and the stretch of hem that
        ' close one back piece.
        GetLayer(iLayerNum, colLayerColor, 2)
        AddLineBP(CbDart, IntC)
        dpP1.X = CbDart.X
        dpP1.Y = BackFinLength
        AddLineBP(LSideHem, IntC)

        GetLayer(iLayerNum, colLayerColor, 4)
        AddLineBP(CbDart, IntC)
        AddLineBP(SideWaistCenter, IntS)
        AddLineBP(IntC, IntS)

        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(SideWaistCenter, IntS)
        AddLineBP(MidSideWaist, IntB)
        AddLineBP(IntB, IntS)

        GetLayer(iLayerNum, colLayerColor, 6)
        dpP0.X = BSideHem.X
        dpP0.Y = BSideHem.Y + 0.25
        AddLineBP(BSideWaist, BSideHem)
        FilledCircleMarking(BSideWaist)
        AddLineBP(MidSideWaist, IntB)
        AddLineBP(IntB, BSideHem)


        GetLayer(iLayerNum, colLayerColor, 2)

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, colUBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(107, colUCBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(105, colUSBack, True)
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(106, colUSSBack, True)

        ' Pieces are moved by fixed x offsets of -28, -24, -20 and -16, with y set to 0 each time.
        dpP0.X = -28
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -24
        dpP0.Y = 0
        SeparatePieces(107, dpP0)

        dpP0.X = -20
        dpP0.Y = 0
        SeparatePieces(105, dpP0)

        dpP0.X = -16
        dpP0.Y = 0
        SeparatePieces(106, dpP0)

    End Sub

End Module
