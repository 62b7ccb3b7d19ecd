Option Strict Off
Option Explicit On

''' <summary>
''' Each routine drafts one style's front or back on fixed CAD layers. 100 is the front or centre
''' front, 101 the bra bottom, 102 the side front, 103 the bra top, 104 the centre back and 105 the
''' side back. Seam allowance, labels and separation find pieces only by these layer numbers, so a
''' line drawn on the wrong layer travels with the wrong piece.
''' </summary>
Module modStraplessSheaths
	''' <summary>
	''' Every point and length declared here is a module field shared by all routines in this
	''' module. Each routine inherits whatever the previous one left behind. Front routines hand
	''' values to back routines this way, notably BExtension, SideDartAngle and the contour points.
	''' Running two of these routines interleaved would mix their points.
	''' </summary>
	Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim FExtension As Double
    Dim FUDartPoint As Point2d
    Dim FLDartPoint As Point2d
    Dim BUDartPoint As Point2d
    Dim BLDartPoint As Point2d
    Dim MidShlth As Point2d
    Dim BArmDepth As Point2d
    Dim CfNeckPt As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim LegLength As Double
    Dim Int1 As Point2d
    Dim Int2 As Point2d
    Dim FHip As Double
    Dim BHip As Double
    Dim FWaist As Double
    Dim FrontFinLength As Double
    Dim FArmDepth As Point2d
    Dim BWDart As Double
    Dim BExtension As Double
    Dim TopLDart As Point2d
    Dim TopRDart As Point2d
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d
    Dim BChest As Double
    Dim FWDart As Double
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim BustAdj As Double
    Dim BWaist As Double
    Dim TopBod As Point2d
    Dim RContour As Point2d
    Dim LContour As Point2d
    Dim BLContour As Point2d
    Dim BRContour As Point2d
    Dim CTContour As Point2d
    Dim CBContour As Point2d
    Dim SideDartAngle As Double
    Dim CenterContourAngle As Double
    Dim ContourDist As Double
    Dim RDartPt As Point2d
    Dim LDartPt As Point2d
    Dim TopNt As Point2d
    Dim BotNt As Point2d
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d
    Dim TopSideLen As Double
    Dim BotSideLen As Double
    Dim CBraTop As Point2d
    Dim CBraBot As Point2d
    Dim BraBotPt As Point2d
    Dim TopAngle As Double
    Dim BotAngle As Double
    Dim HemAllowance As Double
    Dim BackFinLength As Double
	Dim SideFrontFinLength As Double
	Dim SideBackFinLength As Double

    Friend Sub StraplessSheathFront()

        Dim tmpP0 As Point2d
        Dim P3 As Point2d
        Dim P4 As Point2d
		Dim i As Long
        Dim TmpFinLength As Double

        i = 0

        'get notching information for this piece
        modNecklineCalculations.GetExtensions(FExtension, BExtension)

        'get skirt length for this piece
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        'get front dart points
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'get the bust cup adjustment
        BustCupAdjustment(BustAdj)

        'get front and back chests
        GetChest(FChest, BChest)

        'get front and back waists
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'get Neckline coordinates
        CalcNeckline()

        'get neck - shoulder pts for this piece
        CalcNeckShoulderPoints(BustAdj)

        'calculate width of front waist dart
        FWDart = GetFrontDartWidth(FWaist, FHip)

        'get contour dist
        ContourDist = GetContourDist()

        ' Only sloper garments (type 1) set HemAllowance here. Other types keep whatever value the
        ' module field already holds.
        If modLIBGlobals.giGarmentType = 1 Then
            'sloper patterns have no hem allowance
            HemAllowance = 0
        End If

        'set Y offset for sloper pieces to 0
        gdSloperYOffset = 0

        'calculate depth for front outter edge
        Depth = (udtMeas.Cf / 3) * 2

        'find the center of the dart points
        RDartPt.X = FUDartPoint.X - 0.25
        ' RDartPt and LDartPt straddle FUDartPoint by 0.25 each (0.5 apart) and are raised by 2 *
        ' BustAdj. The bust dart ends are located from them.
        RDartPt.Y = FUDartPoint.Y + (BustAdj * 2)
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + (BustAdj * 2)

        'get the side dart
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        'calculate the side dart angle
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

        'calculate front sideseam length
        'this distance will be used to calculate back armscye so that side edges are the same length
        dpP0.X = -1 * FChest
        dpP0.Y = Depth
        dpP1.X = -1 * (gdBodyWidth - (BHip - 0.75))
        dpP1.Y = 0
        ' This is an estimate from (-FChest, Depth) to the back side-waist x, -(gdBodyWidth -
        ' (BHip - 0.75)). It is overwritten once the side seam is drawn, so only code between here
        ' and there sees it.
        gdFSideseamLength = LINELENGTH(dpP0, dpP1)

        'define outer edge of front
        'x dimension is defined by FChest
        FArmDepth.X = -1 * FChest
        'y dimension is defined by length of waist dart and neck to shoulder position
        FArmDepth.Y = Depth + (BustAdj * 2) - udtSetting.Armdrop
        'locate armscye point/also the width of the shoulder
        Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
        ' FArmDepth is pulled 0.5 toward FSideWaist, then pushed 0.5 out in x; its y keeps the
        ' 2 * BustAdj raise it was given above. FSideWaist at this point is still
        ' the value from CalcSheathSideBustDart; it is reset to -(FHip - 0.75) only in the side
        ' section.
        FArmDepth.X = FArmDepth.X + 0.5

        ' The waist dart is centred under FUDartPoint. For example, FWDart 1.5 puts the legs at
        ' FUDartPoint.X +/- 0.75 on the waistline y = 0.
        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistRightDart.Y = 0
        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        WaistLeftDart.Y = 0

        'get the center center nape
        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)

        'draw mini front bodice to calculate armscye and neckline
        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y
        ' dpP0 only fixes a horizontal line through FArmDepth. TopBod is where the line from
        ' MidShlth to FUDartPoint crosses it, then moved 1 toward MidShlth. LContour and RContour
        ' are set ContourDist / 2 either side, square to that line, so the top of the contour is
        ' ContourDist wide.
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        'find contour pts - without overlap
        CTContour.X = 0
        ' CTContour and CBContour sit on the centre front at x = 0, centred on FUDartPoint.Y + 2 *
        ' BustAdj and (ContourDist - 0.125) apart. For example, ContourDist 1.0 puts them 0.4375
        ' above and below that centre.
        CTContour.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CBContour.X = 0
        CBContour.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        ' The angle these two points open at FUDartPoint is the amount RContour is turned below to
        ' find tmpP0, the top of the centre front.
        CenterContourAngle = CalcAngle(FUDartPoint, CTContour, CBContour)

        'find leg length of contour to right dart point
        LegLength = LINELENGTH(RContour, FUDartPoint)

        'extend side of contour
        LinePt(FUDartPoint, RContour, LegLength, CenterContourAngle, tmpP0)
        'define side contour points
        BRContour.X = FUDartPoint.X + (ContourDist / 2)
        ' The lower contour points lie ContourDist / 2 either side of the dart point and
        ' BustRadius below it.
        BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - (ContourDist / 2)
        BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        '********* CF *********
        Select Case udtStyle.FNeckline
            Case 3, 5
                'close high neckline
                CfNeckPt.X = 0
                ' Neckline styles 3 and 5 lower the centre-front point by FNeckDepth. Other styles
                ' keep it level with tmpP0.
                CfNeckPt.Y = tmpP0.Y - udtSetting.FNeckDepth

            Case Else
                CfNeckPt.X = 0
                CfNeckPt.Y = tmpP0.Y
        End Select

        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

        ' CfNeckPt is set again to the same values it had before DrawAlternateCenterFront, so the
        ' neckline drawn next does not depend on what that call leaves in it.
        Select Case udtStyle.FNeckline
            Case 3, 5
                CfNeckPt.X = 0
                CfNeckPt.Y = tmpP0.Y - udtSetting.FNeckDepth
            Case Else
                CfNeckPt.X = 0
                CfNeckPt.Y = tmpP0.Y
        End Select

        'draw neckline/center front
        Select Case udtStyle.FNeckline
            ' With UClosure 0 or 5 the centre front is drawn as markings plus a cut line offset by
            ' SeamAll, and the cut line is built only when SeamAll > 0. Any other closure gets a
            ' plain boundary line.
            Case 3
                'draw CF and cut line for cut on closure
                'else draw center front as plain line at cam
                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    'draw center front and add seamallowance
                    DrawMarkings(tmpP0, CfNeckPt)

                    If udtSetting.SeamAll > 0 Then
                        'locate points perpendicular to neckline and center front and offset by SA
                        Locate(tmpP0, CfNeckPt, udtSetting.SeamAll, P0)
                        Locate(CfNeckPt, tmpP0, udtSetting.SeamAll, P1)
                        'get points normal to the two points
                        LinePt(tmpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        'define grainline at 20Y in table
                        dpP0.X = 0
                        ' (0,0) to (0,20) only defines the centre-front line x = 0. Int1 is where
                        ' the offset cut line meets it.
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 20
                        FindInt(dpP0, dpP1, P0, P1, Int1)
                        'draw cut line with same length as finished center front
                        DrawMarkings(P0, Int1)
                        'draw finished CF
                        DrawCF(CfNeckPt, Int1)
                        'locate points perpendicular to neckline and center front and offset by SA
                        Locate(tmpP0, TopNt, udtSetting.SeamAll, P4)
                        'get points normal to the two points
                        LinePt(tmpP0, P4, udtSetting.SeamAll, -gdRAngle, P4)
                        'draw neckline foldline
                        DrawMarkings(P0, P4)
                    End If
                Else
                    'draw straight center front
                    AddLineBP(tmpP0, CfNeckPt)
                End If

            Case 5
                ' define dpP1 as the rotation center (out for regular arc, on cf for high neckline)
                If udtSetting.FNeckDepth < 4 Then
                    ' Depths under 4 put the arc point 0.25 out from tmpP0. Deeper necklines put
                    ' it 0.25 above the centre-front neck point.
                    dpP1.X = tmpP0.X + 0.25
                    dpP1.Y = tmpP0.Y
                Else
                    dpP1.X = CfNeckPt.X
                    dpP1.Y = CfNeckPt.Y + 0.25
                End If

                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    'draw center front and add seamallowance
                    DrawArcMarkings(tmpP0, dpP1, CfNeckPt)

                    If udtSetting.SeamAll > 0 Then
                        'locate points perpendicular to neckline and center front
                        'offset by SA
                        LocatePtArc(tmpP0, dpP1, CfNeckPt, udtSetting.SeamAll, P0)
                        LocatePtArc(CfNeckPt, dpP1, tmpP0, udtSetting.SeamAll, P1)
                        'get points normal to the two points
                        LinePt(tmpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P2)
                        LinePt(P0, tmpP0, udtSetting.SeamAll, gdRAngle, P3)
                        'define grainline at 20Y in table
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 20
                        FindArcInt(dpP0, dpP1, P2, P3, P0, Int1, Int2, i)
                        'draw cut line with same length as finished center front
                        DrawArcMarkings(P0, P3, Int1)
                        'draw finished CF
                        DrawCF(CfNeckPt, Int1)
                        'locate points perpendicular to neckline and center front and offset by SA
                        Locate(tmpP0, TopNt, udtSetting.SeamAll, P4)
                        'get points normal to the two points
                        LinePt(tmpP0, P4, udtSetting.SeamAll, -gdRAngle, P4)
                        'draw neckline foldline
                        DrawMarkings(P0, P4)
                    End If
                Else
                    AddArcBP(tmpP0, dpP1, CfNeckPt)
                End If

            Case Else
                'add a line for the center back
                dpP0.X = 0
                ' Draws a horizontal top edge from x = 0 to tmpP0.
                dpP0.Y = tmpP0.Y
                AddLineBP(dpP0, tmpP0)
        End Select

        '********* ARMSCYE *********
        'draw bust point and rotation line
        'that then matches the sideseam length
        DrawBustPt()

        'draw arm scye point from shoulder/nck to new dart point
        dpP0.X = RDartPt.X
        dpP0.Y = RDartPt.Y + 0.25
        LocatePtArc(RDartPt, dpP0, tmpP0, 2, TopNt)
        'draw filled dot for waist dart
        FilledRectangleMarking(TopNt)
        AddLineBP(tmpP0, TopNt)
        ' TmpFinLength records the finished length of this leg, tmpP0 to TopNt. The matching leg
        ' on the side front is cut to this length further down, so this must be measured before
        ' that step.
        TmpFinLength = LINELENGTH(tmpP0, TopNt)

        'draw waist dart points
        Locate(FUDartPoint, WaistRightDart, 2, BotNt)
        'use waistlinedart angle to locate point
        Locate(FUDartPoint, WaistRightDart, 3, P0)
        P0.X = P0.X + 0.188

        'draw filled dot for waist dart
        FilledRectangleMarking(BotNt)

        'draw darts
        dpP0.X = TopNt.X - 0.05
        ' The dart is drawn as an arc from TopNt to BotNt, where BotNt is 2 from FUDartPoint
        ' toward WaistRightDart.
        dpP0.Y = TopNt.Y - 0.25
        AddArcBP(TopNt, dpP0, BotNt)
        ' Below the bust the front edge runs from BotNt to BRContour and on down to
        ' WaistRightDart.
        AddLineBP(BRContour, BotNt)
        AddLineBP(WaistRightDart, BRContour)
        'draw filled dot for waist dart
        FilledRectangleMarking(WaistRightDart)

        'straight waistline
        Select Case giGarmentType
            ' A straight waistline to the centre front is drawn only for type 3 when ULength is
            ' not 4, and for type 5 only when ULength is 1.
            Case 3
                If udtStyle.ULength <> 4 Then
                    dpP0.X = 0
                    dpP0.Y = WaistRightDart.Y
                    AddLineBP(WaistRightDart, dpP0)
                End If
            Case 5
                If udtStyle.ULength = 1 Then
                    'draw straight waistline
                    dpP0.X = 0
                    dpP0.Y = WaistRightDart.Y
                    AddLineBP(WaistRightDart, dpP0)
                End If
        End Select

        'draw alignment markings for sloper patterns
        If giGarmentType = 1 Then
            dpP0.X = 0
            dpP0.Y = 0
            gsPieceName = "Waist Line"
            DrawSloperMarkings(dpP0, WaistRightDart, dpP0.X - 2)
        End If

        '********* SIDE *********
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        'define Sideseam from waist to armdepth
        'this length is from at the closest point from
        'finished contour (at 45 degrees to waist dart triangle)
        'SideSeam will be extended below beast point to meet
        'the waist dart and also extended along contour lines
        'to be shorter by 1.5 inches
        LegLength = LINELENGTH(LContour, FUDartPoint)
        ' LegLength is each point's current distance from FUDartPoint, so LContour and FArmDepth
        ' keep that distance while being turned by SideDartAngle, the opening of the side dart at
        ' FUDartPoint. Both must be turned before the side seam is drawn from FArmDepth and before
        ' the dart legs are matched below.
        LinePt(FUDartPoint, LContour, LegLength, SideDartAngle, LContour)
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

        'define new Sideseam length
        FSideWaist.X = -(FHip - 0.75)
        ' The side waist uses the same 0.75 reduction as the back side waist, -(gdBodyWidth -
        ' (BHip - 0.75)), so both pieces place their side waist the same way. For example, FHip
        ' 9.5 puts the side waist at x = -8.75.
        FSideWaist.Y = 0
        AddLineBP(FArmDepth, FSideWaist)
        ' This measured length replaces the estimate taken above and is the value handed to
        ' StraplessSheathBack. It has to be taken after FArmDepth has been turned by SideDartAngle
        ' and FSideWaist has been reset, or the back side seam will not match the front.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        'draw point and waistline for
        'length adjustment
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = 0
        RectangleMarking(FSideWaist)

        'draw waistline dart lines
        AddLineBP(WaistLeftDart, BLContour)
        'draw filled dot for waist dart
        FilledRectangleMarking(WaistLeftDart)

        'draw arm scye point from shoulder/neck to new dart point
        dpP0.X = LDartPt.X
        dpP0.Y = LDartPt.Y + 0.25
        LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)
        ' If the first point lands below LDartPt, the point -2 along the arc is taken instead. The
        ' second result is not checked again.
        If TopNt.Y < LDartPt.Y Then LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)
        'draw filled dot for waist dart
        FilledRectangleMarking(TopNt)
        'extend line to original length less half inch
        Locate(TopNt, LContour, TmpFinLength, LContour)
        ' LContour is moved along the line from TopNt so that TopNt to LContour equals
        ' TmpFinLength, the matching leg on the front piece. Both sides of the seam then have the
        ' same length.
        AddLineBP(LContour, TopNt)

        'draw curve from sideseam to rotation line
        Locate(LContour, FArmDepth, 0.25, P0)
        ' P0 is 0.25 from LContour toward FArmDepth, raised 0.05, and gives the armhole curve
        ' between FArmDepth and LContour a slight bend.
        P0.Y = P0.Y + 0.05
        AddArcBP(FArmDepth, P0, LContour)

        'draw waist dart points
        Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
        'use waistlinedart angle to locate point
        Locate(FUDartPoint, WaistLeftDart, 3, P0)
        P0.X = P0.X - 0.188

        'define new waist dart point on waistline
        Locate(BotNt, WaistLeftDart, 0.25, P0)
        LinePt(BotNt, P0, 0.25, -gdRAngle, P0)

        'draw filled dot for waist dart
        FilledRectangleMarking(BotNt)

        'draw darts
        dpP0.X = TopNt.X + 0.05
        dpP0.Y = TopNt.Y - 0.25
        AddArcBP(TopNt, dpP0, BotNt)
        AddLineBP(BotNt, BLContour)

        'draw alignment markings for sloper patterns
        If giGarmentType = 1 Then
            gsPieceName = "Waist Line"
            DrawSloperMarkings(WaistLeftDart, FSideWaist, dpP0.X - 2)
        End If

        'draw grainline in both pieces
        dpP0.X = FSideWaist.X + 2
        ' The grainline sits 2 in from the side waist and runs from 2 below FArmDepth to 1 beyond
        ' FrontFinLength.
        dpP0.Y = FArmDepth.Y - 2
        dpP1.X = FSideWaist.X + 2
        dpP1.Y = FrontFinLength + 1
        DrawGrainline(dpP0, dpP1)

        'draw waistline darts
        If udtStyle.NumFTorsoDarts > 1 Then SheathFrontWaistDarts()

        'draw skirt for this block
        If giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

        'draw text block
        gsPieceName = "Front"
        dpP0.X = FUDartPoint.X + 1
        dpP0.Y = FSideWaist.Y + 3
        DrawStyleText(dpP0, 100)
        gsPieceName = "Side Front"
        dpP0.X = FSideWaist.X + 2
        dpP0.Y = FSideWaist.Y + 3
        DrawText(dpP0, 102)

        'add seam allowance
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        ' Seam allowance is skipped for type 5 and when SeamAll is 0. It is added while the pieces
        ' still share their seams, before layer 102 is moved.
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        '********* SEPARATION *********
        GetSeparatePiecesFrontOffset(dpP0)
        ' Only the side front (layer 102) is moved. The front stays at its drafted position with
        ' its centre front on x = 0.
        SeparatePieces(102, dpP0)

        'draw next piece
        StraplessSheathBack(gdFSideseamLength)
    End Sub

	''' <summary>
	''' The parameter has the same name as the global it is passed from, so inside this routine only
	''' the passed value is read and the global is neither read nor changed. BArmDepth is placed so
	''' the back side seam is exactly this long, which keeps the front and back side seams equal.
	''' </summary>
	Friend Sub StraplessSheathBack(ByVal gdFSideseamLength As Double)
		
		modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		
		GetBackDartPoint(BUDartPoint, BLDartPoint)
		GetChest(FChest, BChest)
		GetHip(FHip, BHip)
		GetWaist(FWaist, BWaist)

		'calculate width of back waist dart
		BWDart = GetBackDartWidth(BWaist, BHip)

		'send to template drawing
		Select Case giGarmentType
			Case 1
				'set hem allowance
				HemAllowance = 0
			Case 3
				'set length of top money if format used
				If udtStyle.ULength = 3 Then
					' For type 3 with ULength 3, all four finished lengths become RaiseWaist.
					FrontFinLength = udtSetting.RaiseWaist
					BackFinLength = udtSetting.RaiseWaist
					SideFrontFinLength = udtSetting.RaiseWaist
					SideBackFinLength = udtSetting.RaiseWaist
				End If
				'set hem allowance
				HemAllowance = udtSetting.SeamAll
		End Select

		'calculate depth for back outter edge
		Depth = (udtMeas.Cf / 3) * 2
		
		'define new bust depth and chest width
		BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
		' Back armhole point: BChest - 0.5 in from the centre back at x = -gdBodyWidth, and Depth
		' - Armdrop high. For example, gdBodyWidth 20 and BChest 8.5 give x = -12.
		BArmDepth.Y = Depth - udtSetting.Armdrop
		'define sideseam slope
		dpP1.X = -(gdBodyWidth - BWDart - BWaist + 0.375)
		dpP1.Y = 0
		Locate(dpP1, BArmDepth, gdFSideseamLength, BArmDepth)
		
		' Uses the same 0.75 side reduction as the front. For example, gdBodyWidth 20 and BHip
		' 9.75 give x = -11.
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0
		
		' The back dart legs lie BWDart / 2 either side of BLDartPoint.X.
		WaistRightDart.X = BLDartPoint.X + (BWDart / 2)
		WaistRightDart.Y = 0
		WaistLeftDart.X = BLDartPoint.X - (BWDart / 2)
		WaistLeftDart.Y = 0
		
		
		'find intersect to armscye with line through waist dart
		dpP0.X = BLDartPoint.X
		' The dart centre line runs vertically through BLDartPoint.X from Depth - 1 down to
		' -LBDartLength. The top edge runs from the centre back at BArmDepth.Y - 1 up to
		' BArmDepth. Int1 is their crossing and uses the BArmDepth from the slope step, before the
		' side section moves it again.
		dpP0.Y = Depth - 1
		dpP1.X = BLDartPoint.X
		dpP1.Y = -udtSetting.LBDartLength
		P0.X = -gdBodyWidth
		P0.Y = BArmDepth.Y - 1
		P1.X = BArmDepth.X
		P1.Y = BArmDepth.Y
		FindInt(dpP0, dpP1, P0, P1, Int1)
		
		' TopLDart and TopRDart sit 0.375 either side of Int1 along the top edge, giving a 0.75
		' dart opening. TopLDart is then pushed along its leg so that WaistLeftDart to TopLDart
		' matches TopRDart to WaistRightDart.
		Locate(Int1, P0, 0.375, TopLDart)
		Locate(Int1, P0, -0.375, TopRDart)
		
		'extend left dart point to the right length
		LegLength = LINELENGTH(TopRDart, WaistRightDart)
		Locate(WaistLeftDart, TopLDart, LegLength, TopLDart)
		
		'draw CB
        Dim tmpBP As Point2d
		tmpBP.X = -gdBodyWidth
		tmpBP.Y = TopLDart.Y
		' GetExtensions is called again here, so BExtension is current for this piece rather than
		' taken from the module field.
		GetExtensions(FExtension, BExtension)
		DrawAlternateCenterBack(tmpBP, BackFinLength, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        
        '********* BACK *********
        'draw T Line to waist dart and outline of back piece
        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y
        AddLineBP(dpP0, TopLDart)
        AddLineBP(WaistLeftDart, TopLDart)
        FilledCircleMarking(WaistLeftDart)
        
        'draw alignment markings for sloper patterns
        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            gsPieceName = "Waist Line"
            DrawSloperMarkings(dpP0, WaistLeftDart, dpP0.X + 2)
        End If
        
        '******** SIDE *********
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        
        'draw sideseam to new bust point
        dpP0.X = BArmDepth.X
        dpP0.Y = BArmDepth.Y
        ' Final BArmDepth is taken from BSideWaist toward the previous position at exactly
        ' gdFSideseamLength, so both side seams measure the same.
        Locate(BSideWaist, dpP0, gdFSideseamLength, BArmDepth)
        dpP0.X = TopRDart.X + 0.25
        dpP0.Y = TopRDart.Y
        AddArcBP(TopRDart, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, TopRDart)
        FilledCircleMarking(WaistRightDart)

        'draw point and waistline for
        'length adjustment
        RectangleMarking(BSideWaist)

        'draw alignment markings for sloper patterns
        If giGarmentType = 1 Then
            gsPieceName = "Waist Line"
            DrawSloperMarkings(WaistRightDart, BSideWaist, WaistRightDart.X + 2)
        End If

        'draw grainline in both pieces
        dpP0.X = BArmDepth.X - 2
        ' The grainline sits 2 in from BArmDepth and runs from 1 below it to 1 beyond
        ' BackFinLength.
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 1
        DrawGrainline(dpP0, dpP1)
                
        '********* CUSTOM *********
        'draw waistline darts
        If udtStyle.NumBTorsoDarts > 1 Then SheathBackWaistDarts()
        
        'draw skirt for this block
        If giGarmentType <> 5 Then DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        'draw text block
        dpP0.X = -gdBodyWidth + 1
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Center Back"
        DrawText(dpP0, 104)
        
        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        'add seam allowance
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        
        '********* SEPARATION *********
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)

        ' The centre back is placed 3 further left than the side-back offset.
        dpP0.X -= 3
        SeparatePieces(104, dpP0)
        
	End Sub

    ''' <summary>
    ''' Draws the sheath front split into bra top (103), bra bottom (101), side front (102) and
    ''' front (100), then draws the sheath back using gdFSideseamLength. The side seam is shared by
    ''' three pieces whose lengths are made to add up to that total.
    ''' </summary>
    Friend Sub StraplessSheathBraTopFront()

        Dim tmpP0 As Point2d

        'get skirt length for this piece
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        'get front dart points
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'get back chest
        GetChest(FChest, BChest)

        'get front and back waists
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'get Neckline coordinates
        CalcNeckline()

        'get neck - shoulder pts for this piece
        CalcNeckShoulderPoints(BustAdj)

        'set seamallowance for patterns
        Select Case giGarmentType
            ' Type 7 takes the hem depth from HemWidth; sloper type 1 has none; all others use SeamAll.
            Case 1
                HemAllowance = 0
            Case 7
                HemAllowance = udtSetting.HemWidth
            Case Else
                HemAllowance = udtSetting.SeamAll
        End Select

        'get bust adjustment for dress
        BustCupAdjustment(BustAdj)

        'get contour dist
        ContourDist = GetContourDist()

        'calculate depth for front outter edge
        Depth = (udtMeas.Cf / 3) * 2

        'find the center of the dart points
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + (BustAdj * 2)
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + (BustAdj * 2)

        'get the side dart for princess seam Waistlines
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        'calculate front and side sideseam length
        'this distance will be used to calculate back armscye so that side edges are the same length
        'define new front side waistseam
        FSideWaist.X = -(FHip - 0.75)
        ' FSideWaist is set here and replaces the value from CalcSheathSideBustDart before
        ' anything uses it. FArmDepth is pulled 0.5 toward SideTop, then moved 0.5 out in x.
        FSideWaist.Y = 0
        Locate(FArmDepth, SideTop, 0.5, FArmDepth)
        FArmDepth.X = FArmDepth.X + 0.5

        'define finish point and locate from contour
        Locate(SideTop, FUDartPoint, 0.5, SideTop)

        'get length of back brabot pt and top sidecontour pt
        LegLength = LINELENGTH(FArmDepth, SideTop)

        'define finish point and locate from contour
        Locate(SideBottom, FUDartPoint, 0.5, SideBottom)

        ' BraBotPt starts LegLength along SideBottom toward FSideWaist, LegLength being the top
        ' segment FArmDepth to SideTop. It is placed again once the bra segment lengths are known.
        Locate(SideBottom, FSideWaist, LegLength, BraBotPt)

        'calculate width of front and back waist darts
        FWDart = (FHip - 0.75 - FWaist) / 2

        ' FWDart is half the gap between the side-waist position (FHip - 0.75) and FWaist. For
        ' example, FHip 10 and FWaist 7.25 give 1.0, which puts the legs 0.5 either side of
        ' FUDartPoint.
        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistRightDart.Y = 0
        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        WaistLeftDart.Y = 0

        'get the center center nape
        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)

        'draw mini front bodice to calculate armscye and neckline
        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        'find contour pts - without overlap
        CTContour.X = 0
        CTContour.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CBContour.X = 0
        CBContour.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2)

        'find bra contour pts - with 0.5 overlap
        CBraTop.X = 0
        ' CBraTop and CBraBot lie 1 beyond CTContour and CBContour on the centre front, so the bra
        ' pieces reach 1 past the contour points at each end.
        CBraTop.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2) + 1
        CBraBot.X = 0
        CBraBot.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2) - 1

        'get angle of contour relative to top left contour point
        'define side contour points
        BRContour.X = FUDartPoint.X + (ContourDist / 2)
        BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - (ContourDist / 2)
        BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        ' These are the angles the top and bottom contour pairs open at FUDartPoint. SideTop and
        ' FArmDepth are turned by TopAngle, and SideBottom and the bra-bottom side point by
        ' BotAngle.
        TopAngle = CalcAngle(FUDartPoint, LContour, RContour)
        BotAngle = CalcAngle(FUDartPoint, BLContour, BRContour)

        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)

        'define new front side contour top and add arc and line to CF location
        dpP1.X = RContour.X + 0.25
        dpP1.Y = RContour.Y
        AddArcBP(CBraTop, dpP1, RContour)
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y - 0.25
        dpP1.X = FUDartPoint.X + 0.25
        dpP1.Y = FUDartPoint.Y - 0.25
        AddArcBP(dpP0, dpP1, CTContour)
        AddLineBP(CTContour, CBraTop)

        'calculate length from bust point to side waist length
        'this distance will be used to calculate back armscye so that side edges are the same length
        'define new front side waistseam
        LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, dpP0)
        ' SideDartAngle is not set in this routine, so this uses the value left in the module
        ' field by the last routine that set it. The length found here is the total that the three
        ' side segments (bra top, bra bottom and side front) must add up to.
        gdFSideseamLength = LINELENGTH(dpP0, FSideWaist)


        '******** FRONT SIDE ARMSCYE **********
        'draw sideseam up over top of bust
        'define new top contour sideseam
        LegLength = LINELENGTH(SideTop, FUDartPoint)
        LinePt(FUDartPoint, SideTop, LegLength, TopAngle, SideTop)
        'add line to shoulder
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, TopAngle, FArmDepth)
        ' FArmDepth is pulled 1 toward SideTop, which shortens the bra-top side by 1 before
        ' TopSideLen is measured.
        Locate(FArmDepth, SideTop, 1, FArmDepth)
        AddLineBP(SideTop, FArmDepth)

        'get length of sideseam piece to set arc length at armscye
        TopSideLen = LINELENGTH(SideTop, FArmDepth)

        'add arc to neck
        LContour.Y = LContour.Y + 0.15
        ' LContour is raised 0.15 before it is used in the arc to RContour, and it stays raised
        ' for the rest of the routine.
        AddArcBP(FArmDepth, LContour, RContour)
        'draw arc from side to bust dart
        Locate(SideTop, FArmDepth, 0.25, P0)
        LinePt(SideTop, P0, 0.25, -gdRAngle, P0)
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y - 0.25
        AddArcBP(SideTop, P0, dpP0)

        '******* FRONT CENTER ARMSCYE **********
        'draw top seam of bra
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        AddLineBP(CBraBot, CBContour)

        'add arc from cf to underarm
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X + 0.25
        dpP1.Y = FUDartPoint.Y + 0.25
        AddArcBP(dpP0, dpP1, CBContour)

        'define new bottom contour sideseam
        LegLength = LINELENGTH(SideBottom, FUDartPoint)
        LinePt(FUDartPoint, SideBottom, LegLength, BotAngle, SideBottom)
        LegLength = LINELENGTH(BraBotPt, FUDartPoint)
        LinePt(FUDartPoint, BraBotPt, LegLength, BotAngle, tmpP0)

        Locate(SideBottom, tmpP0, 0.25, P0)
        LinePt(SideBottom, P0, 0.25, gdRAngle, P0)
        P0.Y = P0.Y + 0.1

        'add line from sideseam to waist
        Locate(tmpP0, SideBottom, 1, tmpP0)
        ' tmpP0 was pulled 1 toward SideBottom just before, so BotSideLen is the shortened length.
        AddLineBP(SideBottom, tmpP0)
        BotSideLen = LINELENGTH(SideBottom, tmpP0)

        'add line from sideseam to waist
        dpP1.X = WaistRightDart.X
        dpP1.Y = BRContour.Y
        AddLineBP(tmpP0, dpP1)

        'add arc from contour to armscye
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X - 0.25
        dpP1.Y = FUDartPoint.Y + 0.25
        AddArcBP(dpP0, P0, SideBottom)

        'draw bra under-top seam
        dpP0.X = WaistRightDart.X
        dpP0.Y = BRContour.Y
        dpP1.X = WaistRightDart.X + 0.25
        dpP1.Y = BRContour.Y + 0.05
        AddArcBP(dpP0, dpP1, CBraBot)


        '******** FRONT SIDE ********
        'draw armscye to waist and top of dress
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        'set waist length to original amount including contour
        Locate(FSideWaist, SideBottom, gdFSideseamLength - (TopSideLen + BotSideLen), BraBotPt)
        ' BraBotPt is placed on the line from FSideWaist toward SideBottom at gdFSideseamLength -
        ' (TopSideLen + BotSideLen), so the three side segments add up to the total. For example,
        ' 9 - (2 + 1.5) leaves 5.5 for the side front.
        AddLineBP(BraBotPt, FSideWaist)

        'add top of dress
        AddLineBP(BraBotPt, BLContour)


        '******** DRESS TOP ********
        AddLineBP(WaistLeftDart, BLContour)

        'draw grainline for this piece
        dpP0.X = FSideWaist.X + 2
        dpP0.Y = FSideWaist.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = FrontFinLength + 1
        DrawGrainline(dpP0, dpP1)


        '********* DRESS BOTTOM *********
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        AddLineBP(dpP0, CBraBot)

        AddLineBP(WaistRightDart, BRContour)
        'add arc from cf to underarm
        dpP1.X = WaistRightDart.X + 0.25
        dpP1.Y = BRContour.Y + 0.05
        AddArcBP(BRContour, dpP1, CBraBot)

        'add hem allowance
        If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
            ' Hem mark: a corner at x = SeamAll, HemAllowance back from FrontFinLength. It is
            ' drawn only when SeamAll > 0, even for type 7, whose depth comes from HemWidth.
            dpP0.X = udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        'draw skirt for this block
        If giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

        '********* TEXT AND SEPARATION *********
        'add text blocks
        dpP0.X = FUDartPoint.X + 2
        dpP0.Y = FSideWaist.Y
        gsPieceName = "Center Front"
        DrawStyleText(dpP0, 100)

        dpP0.X = FSideWaist.X + 3
        dpP0.Y = FSideWaist.Y - 2
        gsPieceName = "Side Front"
        DrawText(dpP0, 102)

        dpP0.X = CBraTop.X - 3
        dpP0.Y = CBraTop.Y
        gsPieceName = "Bra Top"
        DrawText(dpP0, 103)

        dpP0.X = CBraBot.X - 3
        dpP0.Y = CBraBot.Y
        gsPieceName = "Bra Bottom"
        DrawText(dpP0, 101)

        'add seam allowance
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

        '********* SEPARATION *********
        dpP0.X = -4
        ' The side front moves 4 left, the bra top 7 up and the bra bottom 4 up. The front stays
        ' where it was drafted.
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
        dpP0.X = 0
        dpP0.Y = 7
        SeparatePieces(103, dpP0)
        dpP0.X = 0
        dpP0.Y = 4
        SeparatePieces(101, dpP0)

        'draw next piece
        StraplessSheathBack(gdFSideseamLength)
    End Sub

    ''' <summary>
    ''' This empire version tests no garment type, so no skirt is drawn and seam allowance depends
    ''' only on SeamAll. It ends by drawing DressStraplessBack.
    ''' </summary>
    Friend Sub StraplessDressBraTopFront()

        Dim tmpP0 As Point2d

        'get skirt length for this piece
        GetDressWaistLength(FrontFinLength, BackFinLength)

        'get the bust cup adjustment
        BustCupAdjustment(BustAdj)

        'get front and back darts
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'get back chest
        GetChest(FChest, BChest)

        'get front and back waists
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'get Neckline coordinates
        CalcNeckline()

        'get neck - shoulder pts for this piece
        CalcNeckShoulderPoints(BustAdj)

        'get notching information for this piece
        GetExtensions(FExtension, BExtension)

        'get contour dist
        ContourDist = GetContourDist()

        'calculate depth for front outter edge
        Depth = (udtMeas.Cf / 3) * 2

        'set seamallowance for patterns
        HemAllowance = udtSetting.SeamAll

        'find the center of the dart points
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + (BustAdj * 2)
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + (BustAdj * 2)

        'get the side dart
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        'calculate front and side sideseam length
        'this distance will be used to calculate back armscye so that side edges are the same length
        'define new front side waistseam
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = 0
        Locate(FArmDepth, SideTop, 0.5, FArmDepth)
        FArmDepth.X = FArmDepth.X + 0.5

        'define finish point and locate from contour
        Locate(SideTop, FUDartPoint, 0.5, SideTop)

        'get length of back brabot pt and top sidecontour pt
        LegLength = LINELENGTH(FArmDepth, SideTop)

        'define finish point and locate from contour
        Locate(SideBottom, FUDartPoint, 0.5, SideBottom)

        Locate(SideBottom, FSideWaist, LegLength, BraBotPt)

        'calculate width of front and back waist darts
        FWDart = (FHip - 0.75 - FWaist) / 2

        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistRightDart.Y = 0
        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        WaistLeftDart.Y = 0

        'define coordinates for new center waistline Empire seams
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        'set Y offset for sloper pieces to 0
        gdSloperYOffset = 0

        'get the center center nape
        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)

        'draw mini front bodice to calculate armscye and neckline
        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        'find contour pts - without overlap
        CTContour.X = 0
        CTContour.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CBContour.X = 0
        CBContour.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2)

        'find bra contour pts - with 0.5 overlap
        CBraTop.X = 0
        CBraTop.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2) + 1
        CBraBot.X = 0
        CBraBot.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2) - 1

        'get angle of contour relative to top left contour point
        'define side contour points
        BRContour.X = FUDartPoint.X + (ContourDist / 2)
        BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - (ContourDist / 2)
        BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        TopAngle = CalcAngle(FUDartPoint, LContour, RContour)
        BotAngle = CalcAngle(FUDartPoint, BLContour, BRContour)

        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)

        'define new front side contour top and add arc and line to CF location
        dpP1.X = RContour.X + 0.25
        dpP1.Y = RContour.Y
        AddArcBP(CBraTop, dpP1, RContour)
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y - 0.25
        dpP1.X = FUDartPoint.X + 0.25
        dpP1.Y = FUDartPoint.Y - 0.25
        AddArcBP(dpP0, dpP1, CTContour)
        AddLineBP(CTContour, CBraTop)

        'calculate length from bust point to side waist length
        'this distance will be used to calculate back armscye so that side edges are the same length
        'define new front side waistseam
        LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, dpP0)
        ' As in StraplessSheathBraTopFront, SideDartAngle comes from the module field and is not
        ' set here. This total is what the empire back later matches.
        gdFSideseamLength = LINELENGTH(dpP0, FSideWaist)

        '******** FRONT SIDE ARMSCYE **********
        'draw sideseam up over top of bust
        'define new top contour sideseam
        LegLength = LINELENGTH(SideTop, FUDartPoint)
        LinePt(FUDartPoint, SideTop, LegLength, TopAngle, SideTop)
        'add line to shoulder
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, TopAngle, FArmDepth)
        Locate(FArmDepth, SideTop, 1, FArmDepth)
        AddLineBP(SideTop, FArmDepth)

        'get length of sideseam piece to set arc length at armscye
        TopSideLen = LINELENGTH(SideTop, FArmDepth)

        'add arc to neck
        LContour.Y = LContour.Y + 0.15
        AddArcBP(FArmDepth, LContour, RContour)
        'draw arc from side to bust dart
        Locate(SideTop, FArmDepth, 0.25, P0)
        LinePt(SideTop, P0, 0.25, -gdRAngle, P0)
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y - 0.25
        AddArcBP(SideTop, P0, dpP0)

        '******* FRONT CENTER ARMSCYE **********
        'draw top seam of bra
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        AddLineBP(CBraBot, CBContour)

        'add arc from cf to underarm
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X + 0.25
        dpP1.Y = FUDartPoint.Y + 0.25
        AddArcBP(dpP0, dpP1, CBContour)

        'define new bottom contour sideseam
        LegLength = LINELENGTH(SideBottom, FUDartPoint)
        LinePt(FUDartPoint, SideBottom, LegLength, BotAngle, SideBottom)
        LegLength = LINELENGTH(BraBotPt, FUDartPoint)
        LinePt(FUDartPoint, BraBotPt, LegLength, BotAngle, tmpP0)

        Locate(SideBottom, tmpP0, 0.25, P0)
        LinePt(SideBottom, P0, 0.25, gdRAngle, P0)
        P0.Y = P0.Y + 0.1

        'add line from sideseam to waist
        Locate(tmpP0, SideBottom, 1, tmpP0)
        AddLineBP(SideBottom, tmpP0)
        BotSideLen = LINELENGTH(SideBottom, tmpP0)

        'add line from sideseam to waist
        dpP1.X = WaistRightDart.X
        dpP1.Y = BRContour.Y
        AddLineBP(tmpP0, dpP1)

        'add arc from contour to armscye
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X - 0.25
        dpP1.Y = FUDartPoint.Y + 0.25
        AddArcBP(dpP0, P0, SideBottom)

        'draw bra under-top seam
        dpP0.X = WaistRightDart.X
        dpP0.Y = BRContour.Y
        dpP1.X = WaistRightDart.X + 0.25
        dpP1.Y = BRContour.Y + 0.05
        AddArcBP(dpP0, dpP1, CBraBot)

        '********* DRESS BOTTOM *********
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        'set waist length to original amount including contour
        Locate(FSideWaist, SideBottom, gdFSideseamLength - (TopSideLen + BotSideLen), BraBotPt)
        AddLineBP(BraBotPt, FSideWaist)

        'add top of dress
        AddLineBP(BraBotPt, BLContour)

        ' The centre front runs from (0, FrontFinLength), which by now holds the empire length, up
        ' to CBraBot.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        AddLineBP(dpP0, CBraBot)

        dpP1.X = BRContour.X + 0.25
        dpP1.Y = BRContour.Y + 0.05
        AddArcBP(BRContour, dpP1, CBraBot)

        'draw grainline for this piece
        dpP0.X = FSideWaist.X - 1
        dpP0.Y = BRContour.Y
        dpP1.X = FSideWaist.X - 1
        ' The grainline runs from BRContour height down to 0.25 above the waist; WaistLeftDart.Y
        ' is 0 here.
        dpP1.Y = (WaistLeftDart.Y) + (0.25)
        DrawGrainline(dpP0, dpP1)

        'add hem allowance
        If udtSetting.SeamAll > 0 Then
            dpP0.X = udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        'add text blocks
        dpP0.X = FUDartPoint.X + 2
        dpP0.Y = BRContour.Y - 0.25
        gsPieceName = "Center Front"
        DrawText(dpP0, 100)

        dpP0.X = FSideWaist.X + 2
        dpP0.Y = BRContour.Y - 0.25
        gsPieceName = "Side Front"
        DrawText(dpP0, 102)

        dpP0.X = CBraTop.X - 3
        dpP0.Y = CBraTop.Y + 2
        gsPieceName = "Bra Top"
        DrawStyleText(dpP0, 103)

        dpP0.X = CBraBot.X - 3
        dpP0.Y = CBraBot.Y
        gsPieceName = "Bra Bottom"
        DrawText(dpP0, 101)

        '********* EMPIRE WAISTLINE *********
        EmpirePrincessFrontWaistline(BLContour, BRContour)

        'Add seam allowance
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

        '********* SEPARATION *********
        dpP0.X = -4
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
        dpP0.X = 0
        dpP0.Y = 7
        SeparatePieces(103, dpP0)
        dpP0.X = 0
        dpP0.Y = 4
        SeparatePieces(101, dpP0)

        'draw next piece
        DressStraplessBack()
    End Sub

    ''' <summary>
    ''' This is the empire front. The waist dart ends come from CalcEmpireFrontDarts rather than
    ''' from FWDart, and the routine ends by drawing DressStraplessBack, which reads the side-seam
    ''' length left here.
    ''' </summary>
    Friend Sub DressStraplessFront()

        Dim tmpP0 As Point2d
        Dim P3 As Point2d
        Dim P4 As Point2d
        Dim i As Long
        Dim TmpFinLength As Double

        i = 0

        'get skirt length for this piece
        GetDressWaistLength(FrontFinLength, BackFinLength)

        'define main dimensions
        'get bust adjustment for dress
        BustCupAdjustment(BustAdj)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'get front and back darts
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'get Dress Top Neckline coordinates
        CalcNeckline()

        'get dress neck - shoulder pts for this piece
        CalcNeckShoulderPoints(BustAdj)

        'get notching information for this piece
        GetExtensions(FExtension, BExtension)

        'get ContourDist for both pieces
        ContourDist = GetContourDist()

        'calculate depth for front outter edge
        Depth = (udtMeas.Cf / 3) * 2

        'set seamallowance for patterns
        HemAllowance = udtSetting.SeamAll

        'find the center of the dart points
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + (BustAdj * 2)
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + (BustAdj * 2)

        'get the side dart
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        'calculate the side dart angle
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

        'calculate front sideseam length
        'this distance will be used to calculate back armscye so that side edges are the same length
        dpP0.X = -1 * FChest
        dpP0.Y = Depth
        dpP1.X = -1 * (gdBodyWidth - (BHip - 0.75))
        dpP1.Y = 0
        gdFSideseamLength = LINELENGTH(dpP0, dpP1)

        'define outer edge of front
        'x dimension is defined by FChest
        FArmDepth.X = -1 * FChest
        'y dimension is defined by length of waist dart and neck to shoulder position
        FArmDepth.Y = Depth + (BustAdj * 2)
        'locate armscye point/also the width of the shoulder
        Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
        ' Unlike the sheath front, FArmDepth.Y has no Armdrop deduction.
        FArmDepth.X = FArmDepth.X + 0.5

        ' CalcEmpireFrontDarts has to run before gdpEmpireFRDart and gdpEmpireFLDart are copied.
        ' It is given the dress waist length, before GetEmpireFinLength replaces it.
        CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
        WaistRightDart.X = gdpEmpireFRDart.X
        WaistRightDart.Y = gdpEmpireFRDart.Y
        WaistLeftDart.X = gdpEmpireFLDart.X
        WaistLeftDart.Y = gdpEmpireFLDart.Y

        'define coordinates for new center waistline Empire seams
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        'set Y offset for sloper pieces to 0
        gdSloperYOffset = 0

        'get the center center nape
        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)

        'draw mini front bodice to calculate armscye and neckline
        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        'find contour pts - without overlap
        CTContour.X = 0
        CTContour.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CBContour.X = 0
        CBContour.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CenterContourAngle = CalcAngle(FUDartPoint, CTContour, CBContour)

        'find leg length of contour to right dart point
        LegLength = LINELENGTH(RContour, FUDartPoint)

        'extend side of contour
        LinePt(FUDartPoint, RContour, LegLength, CenterContourAngle, tmpP0)
        'define side contour points
        BRContour.X = FUDartPoint.X + (ContourDist / 2)
        BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - (ContourDist / 2)
        BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius

        '********* CF *********
        Select Case udtStyle.FNeckline
            Case 3, 5
                'close high neckline
                CfNeckPt.X = 0
                CfNeckPt.Y = tmpP0.Y - udtSetting.FNeckDepth

            Case Else
                CfNeckPt.X = 0
                CfNeckPt.Y = tmpP0.Y
        End Select

        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyle.FNeckline
            Case 3
                'draw CF and cut line for cut on closure
                'else draw center front as plain line at cam
                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    'draw center front and add seamallowance
                    DrawMarkings(tmpP0, CfNeckPt)

                    If udtSetting.SeamAll > 0 Then
                        'locate points perpendicular to neckline and center front and offset by SA
                        Locate(tmpP0, CfNeckPt, udtSetting.SeamAll, P0)
                        Locate(CfNeckPt, tmpP0, udtSetting.SeamAll, P1)
                        'get points normal to the two points
                        LinePt(tmpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        'define grainline at 20Y in table
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 20
                        FindInt(dpP0, dpP1, P0, P1, Int1)
                        'draw cut line with same length as finished center front
                        DrawMarkings(P0, Int1)
                        'draw finished CF
                        DrawCF(CfNeckPt, Int1)
                        'locate points perpendicular to neckline and center front and offset by SA
                        Locate(tmpP0, TopNt, udtSetting.SeamAll, P4)
                        'get points normal to the two points
                        LinePt(tmpP0, P4, udtSetting.SeamAll, -gdRAngle, P4)
                        'draw neckline foldline
                        DrawMarkings(P0, P4)
                    End If
                Else
                    'draw straight center front
                    AddLineBP(tmpP0, CfNeckPt)
                End If

            Case 5
                ' define dpP1 as the rotation center (out for regular arc, on cf for high neckline)
                If udtSetting.FNeckDepth < 4 Then
                    dpP1.X = tmpP0.X + 0.25
                    dpP1.Y = tmpP0.Y
                Else
                    dpP1.X = CfNeckPt.X
                    dpP1.Y = CfNeckPt.Y + 0.25
                End If

                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    'draw center front and add seamallowance
                    DrawArcMarkings(tmpP0, dpP1, CfNeckPt)

                    If udtSetting.SeamAll > 0 Then
                        'locate points perpendicular to neckline and center front
                        'offset by SA
                        LocatePtArc(tmpP0, dpP1, CfNeckPt, udtSetting.SeamAll, P0)
                        LocatePtArc(CfNeckPt, dpP1, tmpP0, udtSetting.SeamAll, P1)
                        'get points normal to the two points
                        LinePt(tmpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P2)
                        LinePt(P0, tmpP0, udtSetting.SeamAll, gdRAngle, P3)
                        'define grainline at 20Y in table
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 20
                        FindArcInt(dpP0, dpP1, P2, P3, P0, Int1, Int2, i)
                        'draw cut line with same length as finished center front
                        DrawArcMarkings(P0, P3, Int1)
                        'draw finished CF
                        DrawCF(CfNeckPt, Int1)
                        'locate points perpendicular to neckline and center front and offset by SA
                        Locate(tmpP0, TopNt, udtSetting.SeamAll, P4)
                        'get points normal to the two points
                        LinePt(tmpP0, P4, udtSetting.SeamAll, -gdRAngle, P4)
                        'draw neckline foldline
                        DrawMarkings(P0, P4)
                    End If
                Else
                    AddArcBP(tmpP0, dpP1, CfNeckPt)
                End If

            Case Else
                'add a line for the center back
                dpP0.X = 0
                dpP0.Y = tmpP0.Y
                AddLineBP(dpP0, tmpP0)
        End Select

        '********* ARMSCYE *********
        'draw arm scye point from shoulder/nck to new dart point
        dpP0.X = RDartPt.X
        dpP0.Y = RDartPt.Y + 0.25
        LocatePtArc(RDartPt, dpP0, tmpP0, 2, TopNt)

        'draw filled dot for waist dart
        FilledRectangleMarking(TopNt)
        AddLineBP(tmpP0, TopNt)
        TmpFinLength = LINELENGTH(tmpP0, TopNt)

        'draw waist dart points
        Locate(FUDartPoint, WaistRightDart, 2, BotNt)
        'use waistlinedart angle to locate point
        Locate(FUDartPoint, WaistRightDart, 3, P0)
        P0.X = P0.X + 0.188

        'draw filled dot for waist dart
        FilledRectangleMarking(BotNt)

        'draw darts
        dpP0.X = RDartPt.X
        ' The dart curve uses a point 0.25 below RDartPt.
        dpP0.Y = RDartPt.Y - 0.25
        AddArcBP(TopNt, dpP0, BotNt)
        AddLineBP(WaistRightDart, BotNt)

        '********* SIDE *********
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        'define Sideseam from waist to armdepth
        'this length is from at the closest point from
        'finished contour (at 45 degrees to waist dart triangle)
        'SideSeam will be extended below beast point to meet
        'the waist dart and also extended along contour lines
        'to be shorter by 1.5 inches
        LegLength = LINELENGTH(LContour, FUDartPoint)
        LinePt(FUDartPoint, LContour, LegLength, SideDartAngle, LContour)
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

        AddLineBP(FArmDepth, FSideWaist)
        ' FSideWaist is not reset to -(FHip - 0.75) in this routine, so the side seam ends where
        ' CalcSheathSideBustDart left it.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        'draw point and waistline for
        'length adjustment
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = 0
        RectangleMarking(FSideWaist)

        'draw arm scye point from shoulder/neck to new dart point
        dpP0.X = LDartPt.X
        dpP0.Y = LDartPt.Y + 0.25
        LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)
        If TopNt.Y < LDartPt.Y Then LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)
        'draw filled dot for waist dart
        FilledRectangleMarking(TopNt)
        'extend line to original length less half inch
        Locate(TopNt, LContour, TmpFinLength, LContour)
        AddLineBP(LContour, TopNt)

        'draw curve from sideseam to rotation line
        Locate(LContour, FArmDepth, 0.25, P0)
        P0.Y = P0.Y + 0.05
        AddArcBP(FArmDepth, P0, LContour)

        'draw waist dart points
        Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
        'use waistlinedart angle to locate point
        Locate(FUDartPoint, WaistLeftDart, 3, P0)
        P0.X = P0.X - 0.188

        'define new waist dart point on waistline
        Locate(BotNt, WaistLeftDart, 0.25, P0)
        LinePt(BotNt, P0, 0.25, -gdRAngle, P0)

        'draw filled dot for waist dart
        FilledRectangleMarking(BotNt)

        'draw waist dart
        'draw darts
        Locate(LDartPt, BotNt, 0.25, P0)
        dpP0.X = P0.X + 0.01
        dpP0.Y = P0.Y
        AddArcBP(TopNt, dpP0, BotNt)
        ' BLContour.Y is dropped to the waist-dart height so EmpirePrincessFrontWaistline receives
        ' it there. BRContour keeps its BustRadius height.
        BLContour.Y = WaistLeftDart.Y
        AddLineBP(BotNt, WaistLeftDart)

        'draw grainline in both pieces
        dpP0.X = FSideWaist.X + 2
        dpP0.Y = FArmDepth.Y
        dpP1.X = FSideWaist.X + 2
        dpP1.Y = FSideWaist.Y + 1
        DrawGrainline(dpP0, dpP1)

        '********* FRONT *********
        'draw text block
        gsPieceName = "Front"
        dpP0.X = FUDartPoint.X + 1
        dpP0.Y = FSideWaist.Y + 2
        DrawStyleText(dpP0, 100)
        gsPieceName = "Side Front"
        dpP0.X = FSideWaist.X + 2
        dpP0.Y = FSideWaist.Y + 2
        DrawText(dpP0, 102)


        '********* EMPIRE WAISTLINE *********
        EmpirePrincessFrontWaistline(BLContour, BRContour)

        'Add seam allowance
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        ' Belt pieces (ULength 2) are drawn after seam allowance and before separation.
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        '********* PEPLUMS *********
        If udtStyle.ULength = 2 Then BeltFront()

        '********* SEPARATION *********
        GetSeparatePiecesFrontOffset(dpP0)
        SeparatePieces(102, dpP0)

        'draw next piece
        DressStraplessBack()
    End Sub

    ''' <summary>
    ''' gdFSideseamLength and BExtension are read as left by the last front routine; this routine
    ''' does not call GetExtensions. The back side seam is matched to that length.
    ''' </summary>
    Friend Sub DressStraplessBack()

        '********* MAIN MEASUREMENTS *********
        'calculates waist, chest, hip and armscye for the piece
        GetDressWaistLength(FrontFinLength, BackFinLength)

        '********* BACK DARTS AND DEPTH *********
        'get back darts points as origin
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        'calculate width of back waist dart
        BWDart = GetBackDartWidth(BWaist, BHip)

        '********* INITIALIZE VARIABLES *********
        'set hem allowance
        HemAllowance = udtSetting.SeamAll

        'calculate depth for back outter edge
        Depth = (udtMeas.Cf / 3) * 2

        'define new bust depth and chest width
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth
        'define sideseam slope
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        ' BArmDepth is slid along its line from BSideWaist until it sits exactly gdFSideseamLength
        ' away. For example, a point 8 away with a front seam of 8.5 moves 0.5 further out.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        '********* WAISTLINE *********
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        'define coordinates for new center waistline Empire seams
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        'define armscye/sideseam point
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        ' BArmDepth is rebuilt from the same formula after CalcEmpireBackDarts received it, so the
        ' steps below do not depend on what that call leaves in it.
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        WaistRightDart.X = gdpEmpireBRDart.X
        WaistRightDart.Y = gdpEmpireBRDart.Y
        WaistLeftDart.X = gdpEmpireBLDart.X
        WaistLeftDart.Y = gdpEmpireBLDart.Y

        '********* CENTER BACK ARMSCYE *********
        'find intersect to armscye with line through waist dart
        dpP0.X = BLDartPoint.X
        ' This is the same dart-top construction as the sheath back, but BArmDepth.Y is Depth with
        ' no Armdrop.
        dpP0.Y = Depth - 1
        dpP1.X = BLDartPoint.X
        dpP1.Y = -udtSetting.LBDartLength
        P0.X = -gdBodyWidth
        P0.Y = BArmDepth.Y - 1
        P1.X = BArmDepth.X
        P1.Y = BArmDepth.Y
        FindInt(dpP0, dpP1, P0, P1, Int1)
        Locate(Int1, P0, 0.375, TopLDart)
        Locate(Int1, P0, -0.375, TopRDart)
        'extend left dart point to the right length
        LegLength = LINELENGTH(TopRDart, WaistRightDart)
        Locate(WaistLeftDart, TopLDart, LegLength, TopLDart)

        'draw CB
        Dim tmpBP As Point2d
        tmpBP.X = -gdBodyWidth
        tmpBP.Y = TopLDart.Y
        DrawAlternateCenterBack(tmpBP, BackFinLength, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'draw T Line to waist dart and outline of back piece
        AddLineBP(tmpBP, TopLDart)
        AddLineBP(WaistLeftDart, TopLDart)
        FilledCircleMarking(WaistLeftDart)

        '******** SIDE *********
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'draw sideseam to new bust point
        dpP0.X = BArmDepth.X
        dpP0.Y = BArmDepth.Y
        Locate(BSideWaist, dpP0, gdFSideseamLength, BArmDepth)
        dpP0.X = TopRDart.X + 0.25
        dpP0.Y = TopRDart.Y
        AddArcBP(TopRDart, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, TopRDart)
        FilledCircleMarking(WaistRightDart)

        'draw point and waistline for
        'length adjustment
        RectangleMarking(BSideWaist)

        'draw grainline in both pieces
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 1
        DrawGrainline(dpP0, dpP1)

        '********* TEXT AND SEPARATION *********
        'add text block for back piece
        dpP0.X = -gdBodyWidth + 1
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Center Back"
        DrawText(dpP0, 104)

        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        '********* EMPIRE WAISTLINE *********
        EmpirePrincessBackWaistline()

        'Add seam allowance
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        '********* PEPLUMS *********
        If udtStyle.ULength = 2 Then BeltBack()

        '********* SEPARATION *********
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)

        ' The centre back is placed 3 further left than the side back.
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' Setting ULength to 3 changes the shared style for everything that runs afterward, not just
    ''' this piece. No back routine is called from here.
    ''' </summary>
    Friend Sub SariBraTopFront()

        'get skirt length as drop to attach circle skirt
        udtStyle.ULength = 3

        'get skirt length for this piece
        GetDressWaistLength(FrontFinLength, BackFinLength)

        'get bust cup adjustment
        BustCupAdjustment(BustAdj)

        'get darts
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'get back chest
        GetChest(FChest, BChest)

        'get front and back waists
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'get Neckline coordinates
        CalcNeckline()

        'get neck - shoulder pts for this piece
        CalcNeckShoulderPoints(BustAdj)

        'get notching information for this piece
        GetExtensions(FExtension, BExtension)

        'get contour dist
        ContourDist = GetContourDist()

        'calculate depth for front outter edge
        Depth = (udtMeas.Cf / 3) * 2

        'find the center of the dart points
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + (BustAdj * 2)
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + (BustAdj * 2)

        'get the side dart for princess seam Waistlines
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        'if Skirt requires and additional 2cm FSW adj after WL darts, adjust here
        If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1

        'calculate front and side sideseam length
        'this distance will be used to calculate back armscye so that side edges are the same length
        'define new front side waistseam
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = 0
        Locate(FArmDepth, SideTop, 0.5, FArmDepth)
        FArmDepth.X = FArmDepth.X + 0.5

        'define finish point and locate from contour
        Locate(SideTop, FUDartPoint, 0.5, SideTop)

        'get length of back brabot pt and top sidecontour pt
        LegLength = LINELENGTH(FArmDepth, SideTop)

        'define finish point and locate from contour
        Locate(SideBottom, FUDartPoint, 0.5, SideBottom)

        Locate(SideBottom, FSideWaist, LegLength, BraBotPt)

        'calculate width of front and back waist darts
        FWDart = (FHip - 0.75 - FWaist) / 2

        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistRightDart.Y = 0
        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        WaistLeftDart.Y = 0

        'define coordinates for new center waistline Empire seams
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        'set Y offset for sloper pieces to 0
        gdSloperYOffset = 0

        'get the center center nape
        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)

        'draw mini front bodice to calculate armscye and neckline
        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        'find contour pts - without overlap
        CTContour.X = 0
        CTContour.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CBContour.X = 0
        CBContour.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2)

        'find bra contour pts - with 0.5 overlap
        CBraTop.X = 0
        CBraTop.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2) + 1
        CBraBot.X = 0
        CBraBot.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2) - 1

        'get angle of contour relative to top left contour point
        'define side contour points
        BRContour.X = FUDartPoint.X + (ContourDist / 2)
        BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - (ContourDist / 2)
        BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        TopAngle = CalcAngle(FUDartPoint, LContour, RContour)
        BotAngle = CalcAngle(FUDartPoint, BLContour, BRContour)

        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)

        'define new front side contour top and add arc and line to CF location
        dpP1.X = RContour.X + 0.25
        dpP1.Y = RContour.Y
        AddArcBP(CBraTop, dpP1, RContour)
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y - 0.25
        dpP1.X = FUDartPoint.X + 0.25
        dpP1.Y = FUDartPoint.Y - 0.25
        AddArcBP(dpP0, dpP1, CTContour)
        AddLineBP(CTContour, CBraTop)

        '******** FRONT SIDE ARMSCYE **********
        'draw sideseam up over top of bust
        'define new top contour sideseam
        LegLength = LINELENGTH(SideTop, FUDartPoint)
        LinePt(FUDartPoint, SideTop, LegLength, TopAngle, SideTop)
        'add line to shoulder
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        ' Unlike StraplessSheathBraTopFront, FArmDepth is not pulled 1 toward SideTop here and the
        ' bra-bottom side is not shortened, so both bra segments keep their full lengths.
        LinePt(FUDartPoint, FArmDepth, LegLength, TopAngle, FArmDepth)
        AddLineBP(SideTop, FArmDepth)

        'get length of sideseam piece to set arc length at armscye
        TopSideLen = LINELENGTH(SideTop, FArmDepth)

        'add arc to neck
        LContour.Y = LContour.Y + 0.15
        AddArcBP(FArmDepth, LContour, RContour)
        'draw arc from side to bust dart
        Locate(SideTop, FArmDepth, 0.25, P0)
        LinePt(SideTop, P0, 0.25, -gdRAngle, P0)
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y - 0.25
        AddArcBP(SideTop, P0, dpP0)

        '******* FRONT CENTER ARMSCYE **********
        'draw top seam of bra
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        AddLineBP(CBraBot, CBContour)

        'add arc from cf to underarm
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X + 0.25
        dpP1.Y = FUDartPoint.Y + 0.25
        AddArcBP(dpP0, dpP1, CBContour)

        'define new bottom contour sideseam
        LegLength = LINELENGTH(SideBottom, FUDartPoint)
        LinePt(FUDartPoint, SideBottom, LegLength, BotAngle, SideBottom)
        LegLength = LINELENGTH(BraBotPt, FUDartPoint)
        LinePt(FUDartPoint, BraBotPt, LegLength, BotAngle, dpP0)

        Locate(SideBottom, dpP0, 0.25, P0)
        LinePt(SideBottom, P0, 0.25, gdRAngle, P0)
        P0.Y = P0.Y + 0.1

        'add line from sideseam to waist
        AddLineBP(SideBottom, dpP0)
        BotSideLen = LINELENGTH(SideBottom, dpP0)

        'add line from sideseam to waist
        dpP1.X = WaistRightDart.X
        dpP1.Y = BRContour.Y
        AddLineBP(dpP0, dpP1)

        'add arc from contour to armscye
        dpP0.X = FUDartPoint.X
        dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X - 0.25
        dpP1.Y = FUDartPoint.Y + 0.25
        AddArcBP(dpP0, P0, SideBottom)

        'draw bra under-top seam
        dpP0.X = WaistRightDart.X
        dpP0.Y = BRContour.Y
        dpP1.X = WaistRightDart.X + 0.25
        dpP1.Y = BRContour.Y + 0.05
        AddArcBP(dpP0, dpP1, CBraBot)


        '******** FRONT SIDE ********
        'draw armscye to waist and top of dress
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        'add top of dress
        AddLineBP(BraBotPt, FSideWaist)

        'set waist length to original amount including contour
        LegLength = LINELENGTH(BraBotPt, FSideWaist)
        ' Here the side-seam total is the sum of the three drawn segments rather than a target set
        ' in advance, for example 2 + 1.5 + 5.5 = 9. The sum is left in the global for a later
        ' back routine.
        gdFSideseamLength = TopSideLen + BotSideLen + LegLength

        '******** DRESS TOP ********
        dpP0.X = WaistLeftDart.X
        ' The waist darts here are straight verticals at WaistLeftDart.X and WaistRightDart.X,
        ' from the waist at y = 0 up to the contour height.
        dpP0.Y = 0
        dpP1.X = WaistLeftDart.X
        dpP1.Y = BLContour.Y
        AddLineBP(dpP0, dpP1)
        dpP1.X = WaistLeftDart.X
        dpP1.Y = BLContour.Y
        AddLineBP(BraBotPt, dpP1)

        '********* DRESS BOTTOM *********
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        AddLineBP(dpP0, CBraBot)

        dpP0.X = WaistRightDart.X
        dpP0.Y = 0
        dpP1.X = WaistRightDart.X
        dpP1.Y = BRContour.Y
        AddLineBP(dpP0, dpP1)

        'draw bra under-top seam
        dpP0.X = WaistRightDart.X
        dpP0.Y = BRContour.Y
        dpP1.X = WaistRightDart.X + 0.25
        dpP1.Y = BRContour.Y + 0.05
        AddArcBP(dpP0, dpP1, CBraBot)

        'draw grainline for this piece
        dpP0.X = FSideWaist.X - 1
        dpP0.Y = FSideWaist.Y + 2
        dpP1.X = FSideWaist.X - 1
        dpP1.Y = FrontFinLength + 1
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        'add text blocks
        dpP0.X = FUDartPoint.X + 2
        dpP0.Y = FSideWaist.Y
        gsPieceName = "Center Front"
        DrawStyleText(dpP0, 100)

        dpP0.X = FSideWaist.X + 2
        dpP0.Y = FSideWaist.Y
        gsPieceName = "Side Front"
        DrawText(dpP0, 102)

        dpP0.X = CBraTop.X - 3
        dpP0.Y = CBraTop.Y
        gsPieceName = "Bra Top"
        DrawText(dpP0, 103)

        dpP0.X = CBraBot.X - 3
        dpP0.Y = CBraBot.Y
        gsPieceName = "Bra Bottom"
        DrawText(dpP0, 101)

        '********* EMPIRE WAISTLINE *********
        EmpireSariPrincessFrontWaistline(FrontFinLength)

        'add seam allowance
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

        '********* SEPARATION *********
        dpP0.X = -4
        dpP0.Y = 0
        ' The bra top moves 13 left and 3 up, and the bra bottom 5 up.
        SeparatePieces(102, dpP0)
        dpP0.X = -13
        dpP0.Y = 3
        SeparatePieces(103, dpP0)
        dpP0.X = 0
        dpP0.Y = 5
        SeparatePieces(101, dpP0)

        '********* PEPLUMS *********
        If udtStyle.BeltedFront Then SariBeltFront(FrontFinLength)

    End Sub

    ''' <summary>
    ''' Like DressStraplessFront, but it forces ULength to 3, draws no back and adds the belt only
    ''' when BeltedFront is set.
    ''' </summary>
    Friend Sub SariStraplessFront()

        Dim tmpP0 As Point2d
        Dim P3 As Point2d
        Dim P4 As Point2d
        Dim i As Long
        Dim TmpFinLength As Double

        i = 0

        'get skirt length as drop to attach circle skirt
        udtStyle.ULength = 3

        'get skirt length for this piece
        GetDressWaistLength(FrontFinLength, BackFinLength)

        'define main dimensions
        'get bust adjustment for dress
        BustCupAdjustment(BustAdj)

        'get chest, waist, hip and notching information for this piece
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'get front and back darts
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'get Dress Top Neckline coordinates
        CalcNeckline()

        'get dress neck - shoulder pts for this piece
        CalcNeckShoulderPoints(BustAdj)

        'get notching information for this piece
        GetExtensions(FExtension, BExtension)

        'get ContourDist for both pieces
        ContourDist = GetContourDist()

        'calculate depth for front outter edge
        Depth = (udtMeas.Cf / 3) * 2

        'find the center of the dart points
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + (BustAdj * 2)
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + (BustAdj * 2)

        'get the side dart
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        'calculate the side dart angle and neckline angle
        'calculate front sideseam length
        'this distance will be used to calculate back armscye so that side edges are the same length
        CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
        ' CalcEmpireFrontDarts received FrontFinLength before the extra 1 for FWaistStyle 2 is
        ' added. Only the drawing that follows sees the longer length.
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

        'if Skirt requires and additional 2cm FSW adj after WL darts, adjust here
        If udtStyle.FWaistStyle = 2 Then FrontFinLength = FrontFinLength + 1

        dpP0.X = -1 * FChest
        dpP0.Y = Depth
        dpP1.X = -1 * (gdBodyWidth - (BHip - 0.75))
        dpP1.Y = 0
        gdFSideseamLength = LINELENGTH(dpP0, dpP1)


        'define outer edge of front
        'x dimension is defined by FChest
        FArmDepth.X = -1 * FChest
        'y dimension is defined by length of waist dart and neck to shoulder position
        FArmDepth.Y = Depth + (BustAdj * 2)
        'locate armscye point/also the width of the shoulder
        Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
        FArmDepth.X = FArmDepth.X + 0.5

        WaistRightDart.X = gdpEmpireFRDart.X
        WaistRightDart.Y = gdpEmpireFRDart.Y
        WaistLeftDart.X = gdpEmpireFLDart.X
        WaistLeftDart.Y = gdpEmpireFLDart.Y

        'set Y offset for sloper pieces to 0
        gdSloperYOffset = 0

        'get the center center nape
        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)

        'draw mini front bodice to calculate armscye and neckline
        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        'find contour pts - without overlap
        CTContour.X = 0
        CTContour.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CBContour.X = 0
        CBContour.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CenterContourAngle = CalcAngle(FUDartPoint, CTContour, CBContour)

        'find leg length of contour to right dart point
        LegLength = LINELENGTH(RContour, FUDartPoint)

        'extend side of contour
        LinePt(FUDartPoint, RContour, LegLength, CenterContourAngle, tmpP0)
        'define side contour points
        BRContour.X = FUDartPoint.X + (ContourDist / 2)
        BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - (ContourDist / 2)
        BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius

        '********* CF *********
        Select Case udtStyle.FNeckline
            Case 3, 5
                'close high neckline
                CfNeckPt.X = 0
                CfNeckPt.Y = tmpP0.Y - udtSetting.FNeckDepth

            Case Else
                CfNeckPt.X = 0
                CfNeckPt.Y = tmpP0.Y
        End Select

        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyle.FNeckline
            Case 3
                'draw CF and cut line for cut on closure
                'else draw center front as plain line at cam
                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    'draw center front and add seamallowance
                    DrawMarkings(tmpP0, CfNeckPt)

                    If udtSetting.SeamAll > 0 Then
                        'locate points perpendicular to neckline and center front and offset by SA
                        Locate(tmpP0, CfNeckPt, udtSetting.SeamAll, P0)
                        Locate(CfNeckPt, tmpP0, udtSetting.SeamAll, P1)
                        'get points normal to the two points
                        LinePt(tmpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        'define grainline at 20Y in table
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 20
                        FindInt(dpP0, dpP1, P0, P1, Int1)
                        'draw cut line with same length as finished center front
                        DrawMarkings(P0, Int1)
                        'draw finished CF
                        DrawCF(CfNeckPt, Int1)
                        'locate points perpendicular to neckline and center front and offset by SA
                        Locate(tmpP0, TopNt, udtSetting.SeamAll, P4)
                        'get points normal to the two points
                        LinePt(tmpP0, P4, udtSetting.SeamAll, -gdRAngle, P4)
                        'draw neckline foldline
                        DrawMarkings(P0, P4)
                    End If
                Else
                    'draw straight center front
                    AddLineBP(tmpP0, CfNeckPt)
                End If

            Case 5
                ' define dpP1 as the rotation center (out for regular arc, on cf for high neckline)
                If udtSetting.FNeckDepth < 4 Then
                    dpP1.X = tmpP0.X + 0.25
                    dpP1.Y = tmpP0.Y
                Else
                    dpP1.X = CfNeckPt.X
                    dpP1.Y = CfNeckPt.Y + 0.25
                End If

                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    'draw center front and add seamallowance
                    DrawArcMarkings(tmpP0, dpP1, CfNeckPt)

                    If udtSetting.SeamAll > 0 Then
                        'locate points perpendicular to neckline and center front
                        'offset by SA
                        LocatePtArc(tmpP0, dpP1, CfNeckPt, udtSetting.SeamAll, P0)
                        LocatePtArc(CfNeckPt, dpP1, tmpP0, udtSetting.SeamAll, P1)
                        'get points normal to the two points
                        LinePt(tmpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P2)
                        LinePt(P0, tmpP0, udtSetting.SeamAll, gdRAngle, P3)
                        'define grainline at 20Y in table
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 20
                        FindArcInt(dpP0, dpP1, P2, P3, P0, Int1, Int2, i)
                        'draw cut line with same length as finished center front
                        DrawArcMarkings(P0, P3, Int1)
                        'draw finished CF
                        DrawCF(CfNeckPt, Int1)
                        'locate points perpendicular to neckline and center front and offset by SA
                        Locate(tmpP0, TopNt, udtSetting.SeamAll, P4)
                        'get points normal to the two points
                        LinePt(tmpP0, P4, udtSetting.SeamAll, -gdRAngle, P4)
                        'draw neckline foldline
                        DrawMarkings(P0, P4)
                    End If
                Else
                    AddArcBP(tmpP0, dpP1, CfNeckPt)
                End If

            Case Else
                'add a line for the center back
                dpP0.X = 0
                dpP0.Y = tmpP0.Y
                AddLineBP(dpP0, tmpP0)
        End Select

        '********* ARMSCYE *********
        'draw arm scye point from shoulder/nck to new dart point
        dpP0.X = RDartPt.X
        dpP0.Y = RDartPt.Y + 0.25
        LocatePtArc(RDartPt, dpP0, tmpP0, 2, TopNt)

        'draw filled dot for waist dart
        FilledRectangleMarking(TopNt)
        AddLineBP(tmpP0, TopNt)
        TmpFinLength = LINELENGTH(tmpP0, TopNt)

        'draw waist dart points
        Locate(FUDartPoint, WaistRightDart, 2, BotNt)
        'use waistlinedart angle to locate point
        Locate(FUDartPoint, WaistRightDart, 3, P0)
        P0.X = P0.X + 0.188

        'draw filled dot for waist dart
        FilledRectangleMarking(BotNt)

        'draw darts
        dpP0.X = RDartPt.X
        dpP0.Y = RDartPt.Y - 0.25
        AddArcBP(TopNt, dpP0, BotNt)
        AddLineBP(WaistRightDart, BotNt)

        '********* SIDE *********
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        'define Sideseam from waist to armdepth
        'this length is from at the closest point from
        'finished contour (at 45 degrees to waist dart triangle)
        'SideSeam will be extended below beast point to meet
        'the waist dart and also extended along contour lines
        'to be shorter by 1.5 inches
        LegLength = LINELENGTH(LContour, FUDartPoint)
        LinePt(FUDartPoint, LContour, LegLength, SideDartAngle, LContour)
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

        AddLineBP(FArmDepth, FSideWaist)
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        'draw point and waistline for
        'length adjustment
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = 0
        RectangleMarking(FSideWaist)

        'draw arm scye point from shoulder/neck to new dart point
        dpP0.X = LDartPt.X
        dpP0.Y = LDartPt.Y + 0.25
        LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)
        If TopNt.Y < LDartPt.Y Then LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)
        'draw filled dot for waist dart
        FilledRectangleMarking(TopNt)
        'extend line to original length less half inch
        Locate(TopNt, LContour, TmpFinLength, LContour)
        AddLineBP(LContour, TopNt)

        'draw curve from sideseam to rotation line
        Locate(LContour, FArmDepth, 0.25, P0)
        P0.Y = P0.Y + 0.05
        AddArcBP(FArmDepth, P0, LContour)

        'draw waist dart points
        Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
        'use waistlinedart angle to locate point
        Locate(FUDartPoint, WaistLeftDart, 3, P0)
        P0.X = P0.X - 0.188

        'define new waist dart point on waistline
        Locate(BotNt, WaistLeftDart, 0.25, P0)
        LinePt(BotNt, P0, 0.25, -gdRAngle, P0)

        'draw filled dot for waist dart
        FilledRectangleMarking(BotNt)

        'draw waist dart
        'draw darts
        Locate(LDartPt, BotNt, 0.25, P0)
        dpP0.X = P0.X + 0.01
        dpP0.Y = P0.Y
        AddArcBP(TopNt, dpP0, BotNt)
        ' As in DressStraplessFront, BLContour is lowered to the waist-dart height before the
        ' empire waistline uses it.
        BLContour.Y = WaistLeftDart.Y
        AddLineBP(BotNt, WaistLeftDart)

        dpP0.X = FSideWaist.X + 2
        dpP0.Y = FArmDepth.Y
        dpP1.X = FSideWaist.X + 2
        dpP1.Y = FSideWaist.Y + 1
        DrawGrainline(dpP0, dpP1)

        '********* FRONT *********
        'draw text block
        gsPieceName = "Front"
        dpP0.X = FUDartPoint.X + 1
        dpP0.Y = FSideWaist.Y + 3
        DrawStyleText(dpP0, 100)
        gsPieceName = "Side Front"
        dpP0.X = FSideWaist.X + 2
        dpP0.Y = FSideWaist.Y + 3
        DrawText(dpP0, 102)

        '********* EMPIRE WAISTLINE *********
        EmpireSariPrincessFrontWaistline(FrontFinLength)

        'Add seam allowance
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        '********* SEPARATION *********
        GetSeparatePiecesFrontOffset(dpP0)
        SeparatePieces(102, dpP0)

        '********* PEPLUMS *********
        If udtStyle.BeltedFront Then SariBeltFront(FrontFinLength)

    End Sub
    ''' <summary>
    ''' gdFSideseamLength and BExtension are not computed here. They come from the last front
    ''' routine that ran.
    ''' </summary>
    Friend Sub SariStraplessBack()

        '********* MAIN MEASUREMENTS *********
        'calculates waist, chest, hip and armscye for the piece
        GetDressWaistLength(FrontFinLength, BackFinLength)

        '********* BACK DARTS AND DEPTH *********
        'get back darts points as origin
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        'calculate width of back waist dart
        BWDart = GetBackDartWidth(BWaist, BHip)


        'calculate depth for back outter edge
        Depth = (udtMeas.Cf / 3) * 2

        'define new bust depth and chest width
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth
        'define sideseam slope
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        '********* WAISTLINE *********
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        'define armscye/sideseam point
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        'if Skirt requires and additional 2cm FSW adj after WL darts, adjust here
        If udtStyle.BWaistStyle = 2 Then BackFinLength = BackFinLength + 1

        ' The extra 1 for BWaistStyle 2 is added after CalcEmpireBackDarts used the unadjusted
        ' BackFinLength.
        WaistRightDart.X = gdpEmpireBRDart.X
        WaistRightDart.Y = gdpEmpireBRDart.Y
        WaistLeftDart.X = gdpEmpireBLDart.X
        WaistLeftDart.Y = gdpEmpireBLDart.Y

        '******* CB *********
        'draw CB
        Dim tmpBP As Point2d
        tmpBP.X = -gdBodyWidth
        ' The centre-back top sits at BUDartPoint height. No back dart legs are drawn, and the
        ' side-back armhole curve starts from BUDartPoint.
        tmpBP.Y = BUDartPoint.Y
        DrawAlternateCenterBack(tmpBP, BackFinLength, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'draw T Line to waist dart and outline of back piece
        AddLineBP(tmpBP, BUDartPoint)

        '******** SIDE *********
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'draw sideseam to new bust point
        dpP0.X = BArmDepth.X
        dpP0.Y = BArmDepth.Y
        Locate(BSideWaist, dpP0, gdFSideseamLength, BArmDepth)
        dpP0.X = BUDartPoint.X + 0.25
        dpP0.Y = BUDartPoint.Y
        AddArcBP(BUDartPoint, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)

        'draw point and waistline for
        'length adjustment
        RectangleMarking(BSideWaist)

        'draw grainline in both pieces
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BSideWaist.Y + 1
        DrawGrainline(dpP0, dpP1)

        '********* TEXT AND SEPARATION *********
        'add text block for back piece
        dpP0.X = -gdBodyWidth + 1
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Center Back"
        DrawText(dpP0, 104)

        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        '********* EMPIRE WAISTLINE *********
        EmpireSariPrincessBackWaistline(BackFinLength)

        'Add seam allowance
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        '********* SEPARATION *********
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)

        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)

        '********* PEPLUMS *********
        If udtStyle.BeltedFront Then SariBeltBack(BackFinLength)

    End Sub

    ''' <summary>
    ''' Maps the gap between the chest and an adjusted under-bust to a contour width in 0.125 steps,
    ''' from 0.625 at size 1 to 1.5 at size 8. The second character of the rounded under-bust text
    ''' decides the adjustment, so the rounded under-bust needs at least two digits.
    ''' </summary>
    Friend Function GetContourDist() As Double

        Dim ChestSize As Integer
        Dim MyAdjUnderlay As Double
        Dim StrUndBst As String
        Dim ConvUndBst As Integer

        '********************************************************************************************
        'Purpose:   This function is to define circumference of body from the point above the
        '           bust to underarm, around the bust to the sideseam. Since the side of the body
        '           is flat, we define the waistline as a flat plain and locate the points on the
        '           screen.

        StrUndBst = Mid(CStr(CInt(udtMeas.UnderBust)), 2, 1)
        ' This is the second character of the rounded under-bust, so 32 gives "2". CInt rounds
        ' halves to even, so 32.5 becomes 32 and 33.5 becomes 34.
        ConvUndBst = CInt(StrUndBst)

        ' An odd digit adds 5 and any other digit, including 0, adds 4. So 33 becomes 38 and 32
        ' becomes 36.
        If ConvUndBst = 1 Or ConvUndBst = 3 Or ConvUndBst = 5 Or ConvUndBst = 7 Or ConvUndBst = 9 Then
            'under-bust digit is odd add 5 but if even add 4
            MyAdjUnderlay = udtMeas.UnderBust + 5
        Else
            MyAdjUnderlay = udtMeas.UnderBust + 4
        End If

        ' CInt again rounds to the nearest whole number, with halves going to even. For example,
        ' ChestCir 38 with under-bust 32 gives 38 - 36 = 2, so the width is 0.75. ChestCir 41 with
        ' under-bust 33 gives 41 - 38 = 3, so the width is 0.875.
        ChestSize = CInt(udtMeas.ChestCir - MyAdjUnderlay)

        'select which contour dist to consider
        If ChestSize < 1 Then ChestSize = 1
        ' Sizes below 1 were raised to 1 just above, so the smallest width is 0.625. Size 8 and
        ' anything larger give 1.5.
        Select Case ChestSize
            Case 1
                GetContourDist = 0.625
            Case 2
                GetContourDist = 0.75
            Case 3
                GetContourDist = 0.875
            Case 4
                GetContourDist = 1.0#
            Case 5
                GetContourDist = 1.125
            Case 6
                GetContourDist = 1.25
            Case 7
                GetContourDist = 1.375
            Case 8
                GetContourDist = 1.5
            Case Else
                GetContourDist = 1.5
        End Select

    End Function
End Module
