' Drafts corset pattern pieces into the active CAD drawing from udtMeas, udtSetting and udtStyle,
' with one front, back or single-piece variant per Friend Sub. Each routine reads chest and waist
' sizes (and often hip sizes) into shared fields and places points with center front at x = 0 and
' the waistline at y = 0. It then draws each piece on a numbered layer, usually adding seam
' allowances when SeamAll is positive and shifting the layer with SeparatePieces. Front routines
' store gdFSideseamLength, which the back routines read for their side seam, so a front must run
' before its back; WaistCincher and BraTopCorsetFront call their back routine themselves.
Imports System.Math
Imports System.Data.SqlServerCe

''' <summary>
''' Every field below is module level, so all drafting routines read and overwrite the same storage.
''' A field that a routine does not assign still holds whatever an earlier routine left in it, and a
''' Double that nothing has assigned reads as zero.
''' </summary>
Module modCorsets
    ''' <summary>
    ''' bReturnVal only carries the result of gActiveCAD.Last, which decides whether
    ''' SetMirrorLineXData is applied to the line just drawn.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' dAngle is set and read only inside BraTopCorsetFront, where it holds two successive
    ''' CalcAngle results: one is passed to LinePt for MidCf and the other, negated, for MidSide.
    ''' </summary>
    Dim dAngle As Double
    ''' <summary>
    ''' FSideHip and BSideHip are the side points on the hip line (y = -HipDepth/2) where the curved
    ''' side seam ends in BraTopCorsetFront and CorsetStraightBack.
    ''' </summary>
    Dim FSideHip, BSideHip As Point2d
    Dim WaistRightDart As Point2d, WaistLeftDart As Point2d  'Waistline 
    ''' <summary>
    ''' The side dart points are filled through the argument lists of CalcCorsetSideBustDart or
    ''' CalcSheathSideBustDart. CorsetStraightBack reuses SideWaistLeftDart and SideWaistRightDart
    ''' as the legs of a second back dart placed 3 to the right of the first.
    ''' </summary>
    Dim SideWaistRightDart As Point2d, SideWaistLeftDart As Point2d, SideTop As Point2d, SideBottom As Point2d  ' Side Dart
    Dim SideDartPt As Point2d, SideDartCenter As Point2d
    Dim ShoulderLeft As Point2d
    Dim RMidArc As Point2d, RCfBottom As Point2d, MidSide As Point2d, MidCf As Point2d, LMidArc As Point2d, LCfBottom As Point2d
    Dim SideBLDartPoint As Point2d, SideBUDartPoint As Point2d


    ''' <summary>
    ''' SideDartAngle holds a CalcAngle result measured at FUDartPoint and is passed to LinePt when
    ''' armhole points are re-placed from the bust point. BraTopCorsetFront replaces it partway
    ''' through with a second angle.
    ''' </summary>
    Dim SideDartAngle As Double
    ''' <summary>
    ''' Dart widths: wherever FWDart or BWDart is used, the two dart legs are placed at plus and
    ''' minus half of it around the dart point's x. FHip and BHip come from GetHip.
    ''' </summary>
    Dim BWDart As Double, FWDart As Double, FHip As Double, BHip As Double
    Dim CbWaistPt As Point2d 'Center Back points for closings
    Dim CfWaistPt As Point2d 'Center Front points for closings
    Dim FLDartPoint As Point2d
    ''' <summary>
    ''' BackFinLength is the hem height for back pieces: -FinLength, -HipDepth/2 or 0, depending on
    ''' the routine. A value of 0 puts the back hem on the waistline.
    ''' </summary>
    Dim BUDartPoint As Point2d, BLDartPoint As Point2d, BackFinLength As Double '
    ''' <summary>
    ''' NeckPt and ShoulderPt are mostly copies of the global neck and shoulder points filled by
    ''' CalcNeckShoulderPoints. UArmMid, LArmMid and ArmscyeTop are the guide points for the armhole
    ''' arcs.
    ''' </summary>
    Dim ShoulderPt As Point2d, NeckPt As Point2d, FUDartPoint As Point2d, UArmMid As Point2d, LArmMid As Point2d, BArmDepth As Point2d
    Dim CfHem As Point2d, CbHem As Point2d, FSideHem As Point2d, BSideHem As Point2d, CfNeckPt As Point2d, CbNeckPt As Point2d
    Dim FCenterWaist As Point2d, FSideWaist As Point2d, FArmDepth As Point2d ' Front Waistline and Armscyebottom
    Dim FWaistRightDt As Point2d, FWaistLeftDt As Point2d, BWaistRightDt As Point2d, BWaistLeftDt As Point2d 'Waistline
    Dim ShoulderRight As Point2d, BSideWaist As Point2d, ArmscyeBottom As Point2d, ArmscyeTop As Point2d
    Dim FShoulderLeft As Point2d, FShoulderRight As Point2d, FShoulderPt As Point2d, BShoulderPt As Point2d
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    ''' <summary>
    ''' FChest, BChest, FWaist and BWaist come from GetChest and GetWaist and are used directly as
    ''' horizontal distances: fronts put the side at x = -FChest or -FWaist, and backs measure
    ''' BChest or BWaist in from the center back at -gdBodyWidth. Depth is a height above the waist.
    ''' Cwd is nonzero only in SeventeenCorsetFront.
    ''' </summary>
    Dim FChest As Double, Cwd As Double, Depth As Double, BChest As Double, FWaist As Double
    ''' <summary>
    ''' LegLength is a scratch distance reused for unrelated measurements. Each use assigns it
    ''' immediately before, and several routines then overwrite it with a fraction of itself, such
    ''' as a fifth for the tab depth.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' P0 to P7 and the "a" points are scratch points. The tabbed routines use P1 to P5 as the ends
    ''' and division points of the hem strip, and P2a to P5a as the far ends of the tab marking
    ''' lines.
    ''' </summary>
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d, P5 As Point2d, P6 As Point2d,
        P7 As Point2d, P2a As Point2d, P3a As Point2d, P4a As Point2d, P5a As Point2d
    ''' <summary>
    ''' BustAdj is filled by BustCupAdjustment and handed on to CalcNeckShoulderPoints and the
    ''' neckline helpers. A routine that never calls BustCupAdjustment sees the last value left in
    ''' it.
    ''' </summary>
    Dim FrontFinLength As Double, BustAdj As Double

    Dim BWaist As Double
    ''' <summary>
    ''' Front (layer 101) and side front (layer 100) of a strapped corset. The two pieces meet along
    ''' the line from FUDartPoint down to FWaistRightDt, which is drawn on both layers so that each
    ''' layer holds a closed outline.
    ''' </summary>
    Friend Sub SixteenEarlyCorsetFront()
        Dim ArmTopPt As Point2d

        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        ' StrapWidth is forced to 1 before FUDartPoint is placed with it, and the setting stays
        ' changed. SixteenEarlyCorsetBack, run afterwards, therefore draws its strap 1 wide at the
        ' top and 2 wide at the bottom.
        udtSetting.StrapWidth = 1

        '  This is a corset the stays on the body via staps and is fastened with lacing at the center back.  The neckline can be oval, straight or scopped
        ' This stay piece has no armhole bust dart.  The full length tab at the center front is closed with lacing.  The back is often laced also to save time.
        '   The waist is either on the body or near the body's waist and above the hips.  The front and side front piece are cut in one piece.

        Depth = udtMeas.Cf / 3 * 2
        ' CF runs from CfLength above the waist to CfWaistDepth below it. With CfLength 10 and
        ' CfWaistDepth 2, the fold line spans y = 10 to y = -2, a length of 12.
        CfNeckPt.x = 0
        CfNeckPt.y = udtSetting.CfLength
        CfHem.x = 0
        CfHem.y = -udtSetting.CfWaistDepth  'hem dropp at cf

        ' FArmDepth is seeded at the chest width, 2 below the neck height, and FSideWaist at the
        ' waist width. Locate then overwrites FArmDepth from those two points and Armdrop, so
        ' changing either seed moves the final armscye depth point.
        FArmDepth.x = -FChest
        FArmDepth.y = CfNeckPt.y - 2         ' front armscye depth point
        FSideWaist.x = -FWaist
        FSideWaist.y = 0
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)
        ' ArmTopPt is also the outer end of the strap edge from FUDartPoint and the start of the
        ' side front's armhole arc.
        ArmTopPt.x = -(FChest - 2) 'this is used to determine the straight of the grainline
        ArmTopPt.y = CfNeckPt.y - 0.5  'this is used to determine the straight of the grainline
        ' dpP0, a quarter to the left of the neck point, is the guide for the neckline curve.
        ' LocatePtArc takes it with ArmTopPt, CfNeckPt and StrapWidth and writes FUDartPoint,
        ' where the neckline arc drawn below ends.
        dpP0.x = CfNeckPt.x - 0.25
        dpP0.y = CfNeckPt.y
        LocatePtArc(ArmTopPt, dpP0, CfNeckPt, udtSetting.StrapWidth, FUDartPoint)
        dpP0.x = FSideWaist.x + 0.25
        dpP0.y = FSideWaist.y
        ' Cwd is zero, so the distance handed to LocatePtArc is just CfWaistDepth. FWaistRightDt
        ' becomes the lower end of the shared seam and the end of the hem curve from CfHem.
        Cwd = 0
        LocatePtArc(CfHem, dpP0, FSideWaist, Cwd + udtSetting.CfWaistDepth, FWaistRightDt)

        ' The center front piece is built on layer 101 in colUCFront. The same number is passed
        ' later to DrawText and AddSeams, so all three calls address the same piece.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        DrawBustPt()
        DrawCF(CfNeckPt, CfHem)
        ' gActiveCAD.Last is called straight after DrawCF, so the handle it puts in glEHandle0 is
        ' taken before anything else is added. The line is tagged by SetMirrorLineXData only when
        ' Last reports success.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
        ' With a seam allowance, the fold line gets extra CF segments of length SeamAll at both
        ' ends. For example, SeamAll 0.5 extends it up to CfLength + 0.5 and down to -CfWaistDepth
        ' - 0.5.
        If udtSetting.SeamAll > 0 Then
            dpP1.x = CfNeckPt.x
            dpP1.y = CfNeckPt.y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.x = CfHem.x
            dpP1.y = CfHem.y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If
        dpP0.x = CfNeckPt.x - 0.25
        dpP0.y = CfNeckPt.y
        ' Front outline: a neckline arc from CfNeckPt to FUDartPoint, the straight seam down to
        ' FWaistRightDt, and a hem arc back to CfHem. Each arc's guide point sits 0.25 to the left
        ' of its start.
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)
        AddLineBP(FWaistRightDt, FUDartPoint)
        dpP0.x = CfHem.x - 0.25
        dpP0.y = CfHem.y
        AddArcBP(CfHem, dpP0, FWaistRightDt)
        dpP0.x = -3
        dpP0.y = FArmDepth.y - 1
        ' DrawText takes no name argument, and gsPieceName is global, so the name is set
        ' immediately before each label call.
        gsPieceName = "Front"
        DrawText(dpP0, 101)
        ' now add the side front piece
        gActiveCAD.SetLayer(-1, 100)
        ' The side front begins with the strap edge from FUDartPoint to ArmTopPt. Triangle
        ' markings at both ends pair with the triangles on the top edge of the strap piece in the
        ' back routine.
        gActiveCAD.SetColor(-1, colUFront)
        AddLineBP(FUDartPoint, ArmTopPt)
        DrawTriangleMarking(FUDartPoint)
        DrawTriangleMarking(ArmTopPt)
        dpP1.x = FArmDepth.x
        dpP1.y = FArmDepth.y
        ' Armhole guide: Locate is given 0.25 and the seam from FArmDepth to FSideWaist, and
        ' LinePt then offsets that point by 0.25 at gdRAngle. The arc runs from ArmTopPt through
        ' the guide to FArmDepth.
        Locate(FArmDepth, FSideWaist, 0.25, dpP0)
        LinePt(FArmDepth, dpP0, 0.25, gdRAngle, dpP0)
        AddArcBP(ArmTopPt, dpP0, FArmDepth)


        ' create a text that is the side front length
        AddLineBP(FArmDepth, FSideWaist)
        ' gdFSideseamLength records this side seam. The back routines read it when placing
        ' BArmDepth, so this front has to be drafted before its back.
        gdFSideseamLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
        ' This repeats the shared seam on layer 100 so the side front is closed on its own layer.
        AddLineBP(FWaistRightDt, FUDartPoint)
        dpP0.x = FSideWaist.x + 0.25
        dpP0.y = FSideWaist.y
        ' The side front hem is an arc from FSideWaist, guided 0.25 to its right, to
        ' FWaistRightDt, the same point where the front's hem ends.
        AddArcBP(FSideWaist, dpP0, FWaistRightDt)

        'draw grainline arrow and text
        dpP0.x = FArmDepth.x + 3
        ' The grainline is vertical, 3 inside FArmDepth, and runs from 2 below the armscye depth
        ' to 2 above the waist.
        dpP0.y = FArmDepth.y - 2
        dpP1.x = dpP0.x
        dpP1.y = FSideWaist.y + 2  'add from C.F. hem point
        DrawGrainline(dpP0, dpP1)
        dpP0.x = FArmDepth.x + 1.5
        dpP0.y = FArmDepth.y - 1
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)
        ' Seam allowances are added per layer only after that layer's outline is complete. With
        ' SeamAll 0, neither layer gets one.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' Only the side front moves, 4 to the left. The front stays at the origin, so its mirrored
        ' fold line stays on x = 0.
        dpP0.x = -4
        dpP0.y = 0
        SeparatePieces(100, dpP0)

    End Sub

    ''' <summary>
    ''' Back (layer 104), strap (layer 107) and a tab from GeneralFacing. It reads gdFSideseamLength
    ''' and StrapWidth as SixteenEarlyCorsetFront left them, and takes the label height from
    ''' CfNeckPt.y.
    ''' </summary>
    Friend Sub SixteenEarlyCorsetBack()
        ' Y1 is the strap length: the strap's right edge runs from y = 0 to 20, and its top edge
        ' sits at y = 20.
        Dim X As Integer = 0, Y1 As Double = 20.0
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        Depth = udtMeas.Cf / 3 * 2

        ' Center back is at x = -gdBodyWidth, so BSideWaist is seeded BWaist in from it and 1
        ' below the waist. For example, gdBodyWidth 18 and BWaist 7 give x = -11 before
        ' LocatePtArc replaces the point.
        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = udtSetting.CfLength
        CbHem.x = CbNeckPt.x
        CbHem.y = 0
        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = -1
        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        ' LocatePtArc writes the side waist back into BSideWaist from CbHem, the guide 0.25 to its
        ' right, and the distance BWaist. The hem arc drawn later uses the same CbHem and guide.
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)
        ' BArmDepth is built off BSideWaist: a helper point found with distance 0.25, turned by
        ' -gdRAngle, then passed to Locate with gdFSideseamLength. If that length was last stored
        ' by a different front style, this back's side seam follows that front.
        LocatePtArc(BSideWaist, dpP0, CbHem, 0.25, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 0.25, -gdRAngle, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ' dpP0 shares BArmDepth.y, so LegLength is only the horizontal gap from the center back to
        ' the armscye depth point.
        dpP0.x = CbNeckPt.x  'used for the angle of the armseat line
        dpP0.y = BArmDepth.y
        LegLength = LINELENGTH(dpP0, BArmDepth)
        Dim dpPt As Point2d = New Point2d
        ' dpPt, where the strap joins the back, sits halfway across that gap and 1 above the neck
        ' height; a gap of 8 puts it 4 right of center back. dpPm starts 2 right of and 0.5 below
        ' dpPt, and Locate then re-places it using distance 2, giving the strap seam's other end.
        dpPt.X = CbNeckPt.x + (LegLength / 2)  'center back
        dpPt.Y = CbNeckPt.y + 1
        Dim dpPm As Point2d = New Point2d
        dpPm.X = dpPt.X + 2
        dpPm.Y = dpPt.Y - 0.5
        Locate(dpPt, dpPm, 2, dpPm)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.x = CbNeckPt.x + X

        CbHem.x = CbHem.x + X

        ' On this back the CB is a plain edge, with the grainline running 2 inside it.
        AddLineBP(CbNeckPt, CbHem)

        dpP0.x = CbNeckPt.x + 2
        dpP0.y = CbNeckPt.y - 1
        dpP1.x = CbHem.x + 2
        dpP1.y = CbHem.y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        ' The hem arc from CbHem to BSideWaist reuses the guide from the LocatePtArc call that
        ' found BSideWaist. The straight side seam then runs up to BArmDepth.
        AddArcBP(CbHem, dpP0, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.x = CbNeckPt.x + 0.25
        dpP0.y = CbNeckPt.y
        ' Neckline arc from CB to dpPt, an armhole arc from dpPm to BArmDepth guided as on the
        ' front, and the strap seam from dpPt to dpPm. The circle at dpPt and the rectangle at
        ' dpPm match the circle and rectangle on the strap's bottom edge.
        AddArcBP(CbNeckPt, dpP0, dpPt)
        Locate(BArmDepth, BSideWaist, 0.25, dpP0) 'Locate and draw armscye curve using two existing radii
        LinePt(BArmDepth, dpP0, 0.25, -gdRAngle, dpP0)
        AddArcBP(dpPm, dpP0, BArmDepth)
        AddLineBP(dpPt, dpPm)
        CircleMarking(dpPt)
        RectangleMarking(dpPm)

        dpP0.x = CbNeckPt.x + 3
        ' CfNeckPt is not assigned in this routine, so the label height comes from the value the
        ' last front routine left in the module field.
        dpP0.y = CfNeckPt.y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' get the strap width and draw the upper back portion of the pattern
        gActiveCAD.SetLayer(-1, 107)
        ' The strap is drawn at the origin and moved later. Its bottom edge runs from x = 0 to
        ' -(StrapWidth + 1) and its right edge up to Y1. The left edge runs down from Y1 to y = 5,
        ' then an arc reaches the bottom-left corner. With StrapWidth 1, the strap is 2 wide at
        ' the bottom and 1 at the top.
        gActiveCAD.SetColor(-1, colUCBack)
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = -(udtSetting.StrapWidth + 1)
        dpP1.y = 0
        AddLineBP(dpP0, dpP1)

        ' The circle and rectangle mark the bottom ends so they line up with the matching marks at
        ' dpPt and dpPm on the back.
        CircleMarking(dpP1)
        RectangleMarking(dpP0)
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = Y1
        AddLineBP(dpP0, dpP1)
        dpP0.x = -udtSetting.StrapWidth
        dpP0.y = Y1
        dpP1.x = -udtSetting.StrapWidth
        dpP1.y = 5

        AddLineBP(dpP0, dpP1)
        dpP0.x = -udtSetting.StrapWidth
        dpP0.y = 5
        dpP1.x = -udtSetting.StrapWidth
        dpP1.y = 4.75
        dpP2.x = -(udtSetting.StrapWidth + 1)
        dpP2.y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.x = 0
        dpP0.y = Y1
        dpP1.x = -udtSetting.StrapWidth
        dpP1.y = Y1
        AddLineBP(dpP0, dpP1)
        ' The triangles on the top edge pair with the triangles at FUDartPoint and ArmTopPt on the
        ' side front.
        DrawTriangleMarking(dpP0)
        DrawTriangleMarking(dpP1)
        dpP0.X = -1 : dpP0.Y = 2
        gsPieceName = "Strap"
        DrawText(dpP0, 107)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' The back moves 8 to the left. The strap moves gdBodyWidth + 12 to the left (30 for a
        ' body width of 18), beyond the back, which sits near -gdBodyWidth.
        dpP0.x = -8
        dpP0.y = 0
        SeparatePieces(104, dpP0)
        dpP0.x = -(gdBodyWidth + 12)
        dpP0.y = 0
        SeparatePieces(107, dpP0)

        ' GeneralFacing gets its size and piece name from these globals rather than from
        ' arguments, so they are set first. Layer 129 is then moved 3 right and 3 up.
        gdFacingLength = 1.5
        gdFacingWidth = 2
        gsPieceName = "Corset Tab"
        GeneralFacing(False, False)
        dpP0.x = 3
        dpP0.y = 3
        SeparatePieces(129, dpP0) 'for CF closing       

    End Sub
    ''' <summary>
    ''' Same front and side front as SixteenEarlyCorsetFront up to the side seam. The side front
    ''' then ends in a strip of tab markings below the waist instead of a hem arc.
    ''' </summary>
    Friend Sub TabbedCorsetFront()
        Dim ArmTopPt As Point2d

        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        ' StrapWidth is again forced to 1 and left at that value for any later routine.
        udtSetting.StrapWidth = 1

        '  This is a corset the stays on the body via staps and is fastened with lacing at the center back.  The neckline can be oval, straight or scopped
        ' This stay piece has no armhole bust dart.  The full length tab at the center front is closed with lacing.  The back is often laced also to save time.
        '   The waist is either on the body or near the body's waist and above the hips.  The front and side front piece are cut in one piece.

        Depth = udtMeas.Cf / 3 * 2
        CfNeckPt.x = 0
        CfNeckPt.y = udtSetting.CfLength
        CfHem.x = 0
        CfHem.y = -udtSetting.CfWaistDepth  'hem dropp at cf

        FArmDepth.x = -FChest
        FArmDepth.y = CfNeckPt.y - 2         ' front armscye depth point
        FSideWaist.x = -FWaist
        FSideWaist.y = 0
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)
        ArmTopPt.x = -(FChest - 2) 'this is used to determine the straight of the grainline
        ArmTopPt.y = CfNeckPt.y - 0.5  'this is used to determine the straight of the grainline
        dpP0.x = CfNeckPt.x - 0.25
        dpP0.y = CfNeckPt.y
        LocatePtArc(ArmTopPt, dpP0, CfNeckPt, udtSetting.StrapWidth, FUDartPoint)
        dpP0.x = FSideWaist.x + 0.25
        dpP0.y = FSideWaist.y
        Cwd = 0
        LocatePtArc(CfHem, dpP0, FSideWaist, Cwd + udtSetting.CfWaistDepth, FWaistRightDt)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        DrawBustPt()
        DrawCF(CfNeckPt, CfHem)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
        If udtSetting.SeamAll > 0 Then
            dpP1.x = CfNeckPt.x
            dpP1.y = CfNeckPt.y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.x = CfHem.x
            dpP1.y = CfHem.y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If
        dpP0.x = CfNeckPt.x - 0.25
        dpP0.y = CfNeckPt.y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)
        AddLineBP(FWaistRightDt, FUDartPoint)
        dpP0.x = CfHem.x - 0.25
        dpP0.y = CfHem.y
        AddArcBP(CfHem, dpP0, FWaistRightDt)
        dpP0.x = -3
        dpP0.y = FArmDepth.y - 1
        gsPieceName = "Front"
        DrawText(dpP0, 101)
        ' now add the side front piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        AddLineBP(FUDartPoint, ArmTopPt)
        DrawTriangleMarking(FUDartPoint)
        DrawTriangleMarking(ArmTopPt)
        dpP1.x = FArmDepth.x
        dpP1.y = FArmDepth.y
        Locate(FArmDepth, FSideWaist, 0.25, dpP0)
        LinePt(FArmDepth, dpP0, 0.25, gdRAngle, dpP0)
        AddArcBP(ArmTopPt, dpP0, FArmDepth)


        ' create a text that is the side front length
        AddLineBP(FArmDepth, FSideWaist)
        gdFSideseamLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
        AddLineBP(FWaistRightDt, FUDartPoint)

        ' Tab strip: P1 is placed 2 out from FWaistRightDt (Locate toward FSideWaist, then LinePt
        ' at gdRAngle), and P0 2 out from FSideWaist (Locate toward CfHem, then -gdRAngle). The
        ' two short sides and the line P1 to P0 close the strip.
        Locate(FWaistRightDt, FSideWaist, 2, P1)
        LinePt(FWaistRightDt, P1, 2, gdRAngle, P1)
        AddLineBP(FWaistRightDt, P1)

        Locate(FSideWaist, CfHem, 2, P0)
        LinePt(FSideWaist, P0, 2, -gdRAngle, P0)
        AddLineBP(FSideWaist, P0)
        AddLineBP(P1, P0)
        ' The strip's bottom edge is split into fifths: P2 to P5 are 0.2, 0.4, 0.6 and 0.8 of
        ' LegLength from P1. An edge 10 long gives points 2, 4, 6 and 8 from P1.
        LegLength = LINELENGTH(P1, P0)
        Locate(P1, P0, LegLength * 0.2, P2)
        Locate(P1, P0, LegLength * 0.4, P3)
        Locate(P1, P0, LegLength * 0.6, P4)
        Locate(P1, P0, LegLength * 0.8, P5)

        ' LegLength is cut to one fifth and used as the mark length. Each Pna is found from Pn,
        ' using the previous point as the reference, and DrawMarkings draws the cut line between
        ' them.
        LegLength = LegLength * 0.2
        LinePt(P2, P1, LegLength, gdRAngle, P2a)
        DrawMarkings(P2, P2a)
        LinePt(P3, P2, LegLength, gdRAngle, P3a)
        DrawMarkings(P3, P3a)
        LinePt(P4, P3, LegLength, gdRAngle, P4a)
        DrawMarkings(P4, P4a)
        LinePt(P5, P4, LegLength, gdRAngle, P5a)
        DrawMarkings(P5, P5a)

        'draw grainline arrow and text
        dpP0.x = FArmDepth.x + 3
        dpP0.y = FArmDepth.y - 2
        dpP1.x = dpP0.x
        dpP1.y = FSideWaist.y + 2  'add from C.F. hem point
        DrawGrainline(dpP0, dpP1)
        dpP0.x = FArmDepth.x + 1.5
        dpP0.y = FArmDepth.y - 1
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        dpP0.x = -4
        dpP0.y = 0
        SeparatePieces(100, dpP0)

    End Sub
    ''' <summary>
    ''' Back and strap for the tabbed front. It follows SixteenEarlyCorsetBack, but the CB edge is
    ''' shifted 1 right and dropped to the hem depth, the bottom is a tab strip instead of a hem
    ''' arc, and the strap has fixed sizes.
    ''' </summary>
    Friend Sub TabbedCorsetBack()


        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = udtSetting.CfLength
        CbHem.x = CbNeckPt.x
        CbHem.y = 0
        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = -1
        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)
        LocatePtArc(BSideWaist, dpP0, CbHem, 0.25, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 0.25, -gdRAngle, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        dpP0.x = CbNeckPt.x  'used for the angle of the armseat line
        dpP0.y = BArmDepth.y
        LegLength = LINELENGTH(dpP0, BArmDepth)
        Dim dpPt As Point2d = New Point2d
        dpPt.X = CbNeckPt.x + (LegLength / 2)  'center back
        dpPt.Y = CbNeckPt.y + 1
        Dim dpPm As Point2d = New Point2d
        dpPm.X = dpPt.X + 2
        dpPm.Y = dpPt.Y - 0.5
        Locate(dpPt, dpPm, 2, dpPm)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The shift and the hem drop happen after BSideWaist, BArmDepth, dpPt and dpPm were
        ' computed from the unshifted CB, so those points are unchanged. Only the CB edge and the
        ' tab strip start from the moved CbHem.
        CbNeckPt.x = CbNeckPt.x + 1
        CbHem.x = CbHem.x + 1
        CbHem.y = -udtSetting.CfWaistDepth  'hem dropp at cf
        AddLineBP(CbNeckPt, CbHem)

        dpP0.x = CbNeckPt.x + 1
        dpP0.y = CbNeckPt.y - 1
        dpP1.x = CbHem.x + 1
        dpP1.y = CbHem.y + 1
        DrawGrainline(dpP0, dpP1)
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.x = CbNeckPt.x + 0.25
        dpP0.y = CbNeckPt.y
        AddArcBP(CbNeckPt, dpP0, dpPt)
        Locate(BArmDepth, BSideWaist, 0.25, dpP0) 'Locate and draw armscye curve using two existing radii
        LinePt(BArmDepth, dpP0, 0.25, -gdRAngle, dpP0)
        AddArcBP(dpPm, dpP0, BArmDepth)
        AddLineBP(dpPt, dpPm)
        ' The tab strip mirrors the front's: P1 comes off CbHem with -gdRAngle and P0 off
        ' BSideWaist with gdRAngle, the reverse of the front's signs.
        Locate(CbHem, BSideWaist, 2, P1)
        LinePt(CbHem, P1, 2, -gdRAngle, P1)
        AddLineBP(CbHem, P1)
        Locate(BSideWaist, CbHem, 2, P0)
        LinePt(BSideWaist, P0, 2, gdRAngle, P0)
        AddLineBP(BSideWaist, P0)
        AddLineBP(P1, P0)
        ' Same fifths as the front: LegLength is split at 0.2 to 0.8 for P2 to P5, then cut to a
        ' fifth for the mark length, with -gdRAngle in place of the front's gdRAngle.
        LegLength = LINELENGTH(P1, P0)
        Locate(P1, P0, LegLength * 0.2, P2)
        Locate(P1, P0, LegLength * 0.4, P3)
        Locate(P1, P0, LegLength * 0.6, P4)
        Locate(P1, P0, LegLength * 0.8, P5)
        LegLength = LegLength * 0.2
        LinePt(P2, P1, LegLength, -gdRAngle, P2a)
        DrawMarkings(P2, P2a)
        LinePt(P3, P2, LegLength, -gdRAngle, P3a)
        DrawMarkings(P3, P3a)
        LinePt(P4, P3, LegLength, -gdRAngle, P4a)
        DrawMarkings(P4, P4a)
        LinePt(P5, P4, LegLength, -gdRAngle, P5a)
        DrawMarkings(P5, P5a)

        dpP0.x = CbNeckPt.x + 3
        dpP0.y = CfNeckPt.y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' get the strap width and draw the upper back portion of the pattern
        gActiveCAD.SetLayer(-1, 107)
        ' The strap has fixed sizes and ignores StrapWidth: 2 wide at the bottom, 1 at the top and
        ' 25 long. Its left edge runs straight from 25 down to 5 before the arc to (-2, 0).
        gActiveCAD.SetColor(-1, colUCBack)
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = -2
        dpP1.y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = 25
        AddLineBP(dpP0, dpP1)
        dpP0.x = -1
        dpP0.y = 25
        dpP1.x = -1
        dpP1.y = 5
        AddLineBP(dpP0, dpP1)
        dpP0.x = -1
        dpP0.y = 5
        dpP1.x = -1
        dpP1.y = 4.75
        dpP2.x = -2
        dpP2.y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.x = 0
        dpP0.y = 25
        dpP1.x = -1
        dpP1.y = 25
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1 : dpP0.Y = 2
        gsPieceName = "Strap"
        DrawText(dpP0, 107)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' The back moves 7 to the left and the strap gdBodyWidth + 10 to the left.
        dpP0.x = -7
        dpP0.y = 0
        SeparatePieces(104, dpP0)
        dpP0.x = -(gdBodyWidth + 10)
        dpP0.y = 0
        SeparatePieces(107, dpP0)

    End Sub

    ''' <summary>
    ''' Strapless back: the armhole curve is cut at its midpoint, and a top edge from the center
    ''' back joins it, so no strap piece is drawn.
    ''' </summary>
    Friend Sub TudorCorsetStraplessBack()


        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = udtSetting.CfLength
        CbHem.x = CbNeckPt.x
        CbHem.y = 0
        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = -1
        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)
        LocatePtArc(BSideWaist, dpP0, CbHem, 0.25, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 0.25, -gdRAngle, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        dpP0.x = CbNeckPt.x  'used for the angle of the armseat line
        dpP0.y = BArmDepth.y
        LegLength = LINELENGTH(dpP0, BArmDepth)
        ' dpPt and dpPm are worked out as in the strapped backs, but only dpPm is used here, as
        ' the start of the armhole curve that LocateMidArc splits.
        Dim dpPt As Point2d = New Point2d
        dpPt.X = CbNeckPt.x + (LegLength / 2)  'center back
        dpPt.Y = CbNeckPt.y + 1
        Dim dpPm As Point2d = New Point2d
        dpPm.X = dpPt.X + 2
        dpPm.Y = dpPt.Y - 0.5
        Locate(dpPt, dpPm, 2, dpPm)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.x = CbNeckPt.x + 1
        CbHem.x = CbHem.x + 1

        ' The CB edge is the neck-to-hem line shifted 1 right; the grainline sits 1 inside it.
        AddLineBP(CbNeckPt, CbHem)

        dpP0.x = CbNeckPt.x + 1
        dpP0.y = CbNeckPt.y - 1
        dpP1.x = CbHem.x + 1
        dpP1.y = CbHem.y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        AddArcBP(CbHem, dpP0, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)

        Locate(BArmDepth, BSideWaist, 0.25, dpP0) 'Locate and draw armscye curve using two existing radii
        LinePt(BArmDepth, dpP0, 0.25, -gdRAngle, dpP0)
        ' LocateMidArc, given the armhole curve's three points, writes P2. Only the part from P2
        ' to BArmDepth is drawn. The top edge runs straight 3 across from the CB neck point to P0,
        ' then as an arc from P0 to P2.
        LocateMidArc(dpPm, dpP0, BArmDepth, P2)


        AddArcBP(P2, dpP0, BArmDepth)
        P0.x = CbNeckPt.x + 3
        P0.y = CbNeckPt.y
        AddLineBP(CbNeckPt, P0)
        P1.x = P0.x + 0.25
        P1.y = P0.y
        AddArcBP(P0, P1, P2)
        dpP0.x = CbNeckPt.x + 3
        dpP0.y = CfNeckPt.y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)


        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.x = -7
        dpP0.y = 0
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Strapless back with a tab strip: the top edge is drawn as in TudorCorsetStraplessBack, and
    ''' the bottom is the tab strip of TabbedCorsetBack, with no hem arc from CbHem.
    ''' </summary>
    Friend Sub TabbedStraplessCorsetBack()


        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = udtSetting.CfLength
        CbHem.x = CbNeckPt.x
        CbHem.y = 0
        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = -1
        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)
        LocatePtArc(BSideWaist, dpP0, CbHem, 0.25, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 0.25, -gdRAngle, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        dpP0.x = CbNeckPt.x  'used for the angle of the armseat line
        dpP0.y = BArmDepth.y
        LegLength = LINELENGTH(dpP0, BArmDepth)
        Dim dpPt As Point2d = New Point2d
        dpPt.X = CbNeckPt.x + (LegLength / 2)  'center back
        dpPt.Y = CbNeckPt.y + 1
        Dim dpPm As Point2d = New Point2d
        dpPm.X = dpPt.X + 2
        dpPm.Y = dpPt.Y - 0.5
        Locate(dpPt, dpPm, 2, dpPm)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.x = CbNeckPt.x + 1
        CbHem.x = CbHem.x + 1

        AddLineBP(CbNeckPt, CbHem)

        dpP0.x = CbNeckPt.x + 1
        dpP0.y = CbNeckPt.y - 1
        dpP1.x = CbHem.x + 1
        dpP1.y = CbHem.y + 1
        DrawGrainline(dpP0, dpP1)

        AddLineBP(BArmDepth, BSideWaist)
        Locate(BArmDepth, BSideWaist, 0.25, dpP0) 'Locate and draw armscye curve using two existing radii
        LinePt(BArmDepth, dpP0, 0.25, -gdRAngle, dpP0)
        LocateMidArc(dpPm, dpP0, BArmDepth, P2)


        AddArcBP(P2, dpP0, BArmDepth)
        P0.x = CbNeckPt.x + 3
        P0.y = CbNeckPt.y
        AddLineBP(CbNeckPt, P0)
        P1.x = P0.x + 0.25
        P1.y = P0.y
        AddArcBP(P0, P1, P2)

        ' P0, P1 and P2 held the top-edge points. They are reused here for the strip, and because
        ' the top edge is already drawn, overwriting them changes nothing already on the layer.
        Locate(CbHem, BSideWaist, 2, P1)
        LinePt(CbHem, P1, 2, -gdRAngle, P1)
        AddLineBP(CbHem, P1)
        Locate(BSideWaist, CbHem, 2, P0)
        LinePt(BSideWaist, P0, 2, gdRAngle, P0)
        AddLineBP(BSideWaist, P0)
        AddLineBP(P1, P0)
        LegLength = LINELENGTH(P1, P0)
        Locate(P1, P0, LegLength * 0.2, P2)
        Locate(P1, P0, LegLength * 0.4, P3)
        Locate(P1, P0, LegLength * 0.6, P4)
        Locate(P1, P0, LegLength * 0.8, P5)
        LegLength = LegLength * 0.2
        LinePt(P2, P1, LegLength, -gdRAngle, P2a)
        DrawMarkings(P2, P2a)
        LinePt(P3, P2, LegLength, -gdRAngle, P3a)
        DrawMarkings(P3, P3a)
        LinePt(P4, P3, LegLength, -gdRAngle, P4a)
        DrawMarkings(P4, P4a)
        LinePt(P5, P4, LegLength, -gdRAngle, P5a)
        DrawMarkings(P5, P5a)
        dpP0.x = CbNeckPt.x + 3
        dpP0.y = CfNeckPt.y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)


        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.x = -7
        dpP0.y = 0
        SeparatePieces(104, dpP0)

    End Sub
    ''' <summary>
    ''' Front and side front that share FUDartPoint at the top. The side front's front edge drops
    ''' straight down from that point, while the front's edge slants to FWaistRightDt, placed so the
    ''' two waist widths add up to FWaist.
    ''' </summary>
    Friend Sub SeventeenCorsetFront()


        BustCupAdjustment(BustAdj)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        ' This is a corset the stays on the body via staps and is fastened with lacing at the center back.  The neckline can be oval, straight or scopped
        ' This stay piece has no armhole bust dart.  The full length tab at the center front is closed with lacing.  The back is often laced also to save time.
        '   The waist is either on the body or near the body's waist and above the hips.  The front and side front piece are cut in one piece.

        CfNeckPt.x = 0
        CfNeckPt.y = udtSetting.CfLength
        CfHem.x = 0
        CfHem.y = -udtSetting.CfWaistDepth  'hem dropp at cf
        FArmDepth.x = -FChest
        FArmDepth.y = CfNeckPt.y - 2         ' front armscye depth point
        ' FSideWaist takes FArmDepth's x (-FChest) instead of the waist width, so the side seam
        ' seed is vertical before Locate moves FArmDepth.
        FSideWaist.x = FArmDepth.x
        FSideWaist.y = 0
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)

        ' FUDartPoint sits at half the chest width and 3/4 above the neck height (VB's / is
        ' floating-point, so 3 / 4 is 0.75). FWaistLeftDt lies straight below it on the waist.
        FUDartPoint.x = -(FChest * 0.5)
        FUDartPoint.y = CfNeckPt.y + 3 / 4
        FWaistLeftDt.x = FUDartPoint.x
        FWaistLeftDt.y = 0

        ' now create/calculate the side back length from the hems of the C.B. / Side back
        dpP0.x = FWaistLeftDt.x
        dpP0.y = 0
        ' Both points lie on y = 0, so LegLength is the side front's waist width, FChest/2. Cwd
        ' gives the rest of FWaist to the front: FChest 10 and FWaist 14 give LegLength 5, Cwd 9
        ' and FWaistRightDt at x = -9, so waist widths of 9 and 5 sum to 14.
        LegLength = LINELENGTH(FSideWaist, dpP0)

        Cwd = FWaist - LegLength

        FWaistRightDt.x = -Cwd
        FWaistRightDt.y = 0

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        DrawCF(CfNeckPt, CfHem)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
        If udtSetting.SeamAll > 0 Then
            dpP1.x = CfNeckPt.x
            dpP1.y = CfNeckPt.y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.x = CfHem.x
            dpP1.y = CfHem.y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If

        dpP0.x = CfNeckPt.x - 0.25
        dpP0.y = CfNeckPt.y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)
        AddLineBP(FWaistRightDt, FUDartPoint)
        dpP0.x = CfHem.x - 0.25
        dpP0.y = CfHem.y
        dpP1.x = FWaistRightDt.x
        ' The front hem drops half of CfWaistDepth at the seam: the arc runs from CfHem to a point
        ' that far below FWaistRightDt, and a short line climbs back up to FWaistRightDt.
        dpP1.y = FWaistRightDt.y - udtSetting.CfWaistDepth / 2
        AddArcBP(CfHem, dpP0, dpP1)
        AddLineBP(FWaistRightDt, dpP1)
        dpP0.x = -3
        dpP0.y = FArmDepth.y - 1
        gsPieceName = "Front"
        DrawText(dpP0, 101)
        ' now add the side front piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The armhole is two arcs meeting at P0, the midpoint of FArmDepth and FUDartPoint. One
        ' leaves FArmDepth guided 0.25 to its right; the other leaves FUDartPoint guided 0.25 to
        ' its left, and that left guide point gets a circle marking.
        LocateMid(FArmDepth, FUDartPoint, P0)
        dpP0.x = FArmDepth.x + 0.25
        dpP0.y = FArmDepth.y
        AddArcBP(FArmDepth, dpP0, P0)
        dpP0.x = FUDartPoint.x - 0.25
        dpP0.y = FUDartPoint.y
        AddArcBP(FUDartPoint, dpP0, P0)
        CircleMarking(dpP0)

        ' create a text that is the side front length
        AddLineBP(FArmDepth, FSideWaist)
        gdFSideseamLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)

        AddLineBP(FWaistLeftDt, FUDartPoint)
        dpP0.x = FSideWaist.x + 0.25
        dpP0.y = FSideWaist.y
        dpP1.x = FWaistLeftDt.x
        ' The side front hem drops the same half CfWaistDepth below FWaistLeftDt that the front
        ' hem drops below FWaistRightDt.
        dpP1.y = FWaistLeftDt.y - udtSetting.CfWaistDepth / 2
        AddArcBP(FSideWaist, dpP0, dpP1)
        AddLineBP(FWaistLeftDt, dpP1)

        'draw grainline arrow and text
        dpP0.x = FArmDepth.x + 3
        dpP0.y = FArmDepth.y - 2
        dpP1.x = dpP0.x
        dpP1.y = FSideWaist.y + 2  'add from C.F. hem point
        DrawGrainline(dpP0, dpP1)
        dpP0.x = FArmDepth.x + 1.5
        dpP0.y = FArmDepth.y - 1
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        dpP0.x = -4
        dpP0.y = 0
        SeparatePieces(100, dpP0)

    End Sub

    ''' <summary>
    ''' Back and strap for SeventeenCorsetFront: the back shape of SixteenEarlyCorsetBack without
    ''' the strap markings, plus the fixed-size strap of TabbedCorsetBack.
    ''' </summary>
    Friend Sub SeventeenCorsetBack()
        Dim X As Integer = 0
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = udtSetting.CfLength
        CbHem.x = CbNeckPt.x
        CbHem.y = 0
        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = -1
        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)
        LocatePtArc(BSideWaist, dpP0, CbHem, 0.25, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 0.25, -gdRAngle, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        dpP0.x = CbNeckPt.x  'used for the angle of the armseat line
        dpP0.y = BArmDepth.y
        LegLength = LINELENGTH(dpP0, BArmDepth)
        Dim dpPt As Point2d = New Point2d
        dpPt.X = CbNeckPt.x + (LegLength / 2)  'center back
        dpPt.Y = CbNeckPt.y + 1
        Dim dpPm As Point2d = New Point2d
        dpPm.X = dpPt.X + 2
        dpPm.Y = dpPt.Y - 0.5
        Locate(dpPt, dpPm, 2, dpPm)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.x = CbNeckPt.x + X
        CbHem.x = CbHem.x + X
        AddLineBP(CbNeckPt, CbHem)

        dpP0.x = CbNeckPt.x + 1
        dpP0.y = CbNeckPt.y - 1
        dpP1.x = CbHem.x + 1
        dpP1.y = CbHem.y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        AddArcBP(CbHem, dpP0, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.x = CbNeckPt.x + 0.25
        dpP0.y = CbNeckPt.y
        AddArcBP(CbNeckPt, dpP0, dpPt)
        Locate(BArmDepth, BSideWaist, 0.25, dpP0) 'Locate and draw armscye curve using two existing radii
        LinePt(BArmDepth, dpP0, 0.25, -gdRAngle, dpP0)
        AddArcBP(dpPm, dpP0, BArmDepth)
        AddLineBP(dpPt, dpPm)

        dpP0.x = CbNeckPt.x + 3
        dpP0.y = CfNeckPt.y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' get the strap width and draw the upper back portion of the pattern
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        ' Fixed strap: 2 wide at the bottom, 1 at the top and 25 long, independent of StrapWidth.
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = -2
        dpP1.y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = 25
        AddLineBP(dpP0, dpP1)
        dpP0.x = -1
        dpP0.y = 25
        dpP1.x = -1
        dpP1.y = 5
        AddLineBP(dpP0, dpP1)
        dpP0.x = -1
        dpP0.y = 5
        dpP1.x = -1
        dpP1.y = 4.75
        dpP2.x = -2
        dpP2.y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.x = 0
        dpP0.y = 25
        dpP1.x = -1
        dpP1.y = 25
        AddLineBP(dpP0, dpP1)


        dpP0.X = -1 : dpP0.Y = 2
        gsPieceName = "Strap"
        DrawText(dpP0, 107)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' The back moves 7 left and the strap gdBodyWidth + 10 left.
        dpP0.x = -7
        dpP0.y = 0
        SeparatePieces(104, dpP0)
        dpP0.x = -(gdBodyWidth + 10)
        dpP0.y = 0
        SeparatePieces(107, dpP0)

    End Sub

    ''' <summary>
    ''' Same drafting as TabbedStraplessCorsetBack: a strapless top edge cut at the armhole midpoint
    ''' and a tab strip along the bottom.
    ''' </summary>
    Friend Sub TabbedStraplessCorset2Back()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = udtSetting.CfLength
        CbHem.x = CbNeckPt.x
        CbHem.y = 0
        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = -1
        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)
        LocatePtArc(BSideWaist, dpP0, CbHem, 0.25, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 0.25, -gdRAngle, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        dpP0.x = CbNeckPt.x  'used for the angle of the armseat line
        dpP0.y = BArmDepth.y
        LegLength = LINELENGTH(dpP0, BArmDepth)
        Dim dpPt As Point2d = New Point2d
        dpPt.X = CbNeckPt.x + (LegLength / 2)  'center back
        dpPt.Y = CbNeckPt.y + 1
        Dim dpPm As Point2d = New Point2d
        dpPm.X = dpPt.X + 2
        dpPm.Y = dpPt.Y - 0.5
        Locate(dpPt, dpPm, 2, dpPm)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.x = CbNeckPt.x + 1
        CbHem.x = CbHem.x + 1
        AddLineBP(CbNeckPt, CbHem)

        dpP0.x = CbNeckPt.x + 1
        dpP0.y = CbNeckPt.y - 1
        dpP1.x = CbHem.x + 1
        dpP1.y = CbHem.y + 1
        DrawGrainline(dpP0, dpP1)

        AddLineBP(BArmDepth, BSideWaist)
        Locate(BArmDepth, BSideWaist, 0.25, dpP0) 'Locate and draw armscye curve using two existing radii
        LinePt(BArmDepth, dpP0, 0.25, -gdRAngle, dpP0)
        ' P2, the split point of the armhole curve, is overwritten again when the strip is
        ' divided, after the top edge has used it.
        LocateMidArc(dpPm, dpP0, BArmDepth, P2)
        AddArcBP(P2, dpP0, BArmDepth)

        P0.x = CbNeckPt.x + 3
        P0.y = CbNeckPt.y
        AddLineBP(CbNeckPt, P0)
        P1.x = P0.x + 0.25
        P1.y = P0.y
        AddArcBP(P0, P1, P2)

        Locate(CbHem, BSideWaist, 2, P1)
        LinePt(CbHem, P1, 2, -gdRAngle, P1)
        AddLineBP(CbHem, P1)
        Locate(BSideWaist, CbHem, 2, P0)
        LinePt(BSideWaist, P0, 2, gdRAngle, P0)
        AddLineBP(BSideWaist, P0)
        AddLineBP(P1, P0)
        LegLength = LINELENGTH(P1, P0)
        Locate(P1, P0, LegLength * 0.2, P2)
        Locate(P1, P0, LegLength * 0.4, P3)
        Locate(P1, P0, LegLength * 0.6, P4)
        Locate(P1, P0, LegLength * 0.8, P5)
        LegLength = LegLength * 0.2
        LinePt(P2, P1, LegLength, -gdRAngle, P2a)
        DrawMarkings(P2, P2a)
        LinePt(P3, P2, LegLength, -gdRAngle, P3a)
        DrawMarkings(P3, P3a)
        LinePt(P4, P3, LegLength, -gdRAngle, P4a)
        DrawMarkings(P4, P4a)
        LinePt(P5, P4, LegLength, -gdRAngle, P5a)
        DrawMarkings(P5, P5a)

        dpP0.x = CbNeckPt.x + 3
        dpP0.y = CfNeckPt.y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.x = -7
        dpP0.y = 0
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' A single stay piece on layer 100 with front and back joined. The side seam is the marking
    ''' from FArmDepth down to the origin, the front runs toward +x and the back toward -x, and
    ''' AlignPieces finally moves the piece by its CF edge.
    ''' </summary>
    Friend Sub RenaissanceStay()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        ' The origin is the side waist. CfNeckPt is FChest to the right and CbNeckPt BChest to the
        ' left and 1 lower, with the hem corners at FWaist and -BWaist on the waistline.
        FArmDepth.x = 0
        FArmDepth.y = udtSetting.CfLength - 2
        FSideWaist.x = 0
        FSideWaist.y = 0
        CfNeckPt.x = FChest
        CfNeckPt.y = udtSetting.CfLength
        CbNeckPt.x = -BChest
        CbNeckPt.y = CfNeckPt.y - 1
        CfHem.x = FWaist
        CfHem.y = 0
        CbHem.x = -BWaist
        CbHem.y = 0

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' CfHem is re-placed by Locate with a negative CfWaistDepth along CfNeckPt to CfHem, so
        ' the CF edge length depends on CfWaistDepth. The seam extensions below use the same
        ' negative-distance form.
        Locate(CfHem, CfNeckPt, -udtSetting.CfWaistDepth, CfHem)

        ' BraClosure 6 gives a plain CF edge with no mirror tag. Any other value draws the CF fold
        ' line, tags it for mirroring when Last succeeds, and extends it by SeamAll at both ends
        ' when a seam allowance is set.
        Select Case udtStyle.BraClosure
            Case 6
                AddLineBP(CfNeckPt, CfHem)
            Case Else
                DrawCF(CfNeckPt, CfHem)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    Locate(CfNeckPt, CfHem, -udtSetting.SeamAll, dpP0)
                    Locate(CfHem, CfNeckPt, -udtSetting.SeamAll, dpP1)
                    DrawCF(CfNeckPt, dpP0)
                    DrawCF(CfHem, dpP1)
                End If
        End Select
        ' The top front edge is two arcs meeting at the midpoint of FArmDepth and CfNeckPt. The
        ' front hem likewise meets at the midpoint of FSideWaist and CfHem, and each arc is guided
        ' 0.25 inward from its start.
        LocateMid(FArmDepth, CfNeckPt, P0)

        dpP0.x = FArmDepth.x + 0.25
        dpP0.y = FArmDepth.y
        AddArcBP(FArmDepth, dpP0, P0)

        dpP0.x = CfNeckPt.x - 0.25
        dpP0.y = CfNeckPt.y
        AddArcBP(CfNeckPt, dpP0, P0)

        LocateMid(FSideWaist, CfHem, P0)

        dpP0.x = FSideWaist.x + 0.25
        dpP0.y = FSideWaist.y
        AddArcBP(FSideWaist, dpP0, P0)

        dpP0.x = CfHem.x - 0.25
        dpP0.y = CfHem.y
        AddArcBP(CfHem, dpP0, P0)
        ' The side seam is only a marking line because front and back are one piece here.
        DrawMarkings(FArmDepth, FSideWaist)

        ' The top back edge is two arcs meeting at the midpoint of FArmDepth and CbNeckPt, guided
        ' 0.25 inward from each end.
        LocateMid(FArmDepth, CbNeckPt, P1)
        dpP0.x = FArmDepth.x - 0.25
        dpP0.y = FArmDepth.y
        AddArcBP(FArmDepth, dpP0, P1)
        dpP0.x = CbNeckPt.x + 0.25
        dpP0.y = CbNeckPt.y
        AddArcBP(CbNeckPt, dpP0, P1)

        ' CbHem is re-placed with distance -1 along CbNeckPt to CbHem. BraClosure 5 then gives a
        ' plain CB edge, while any other value draws the CB line with a mirror tag and SeamAll
        ' extensions.
        Locate(CbHem, CbNeckPt, -1, CbHem)
        Select Case udtStyle.BraClosure
            Case 5
                AddLineBP(CbNeckPt, CbHem)

            Case Else
                DrawCB(CbNeckPt, CbHem)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    Locate(CbNeckPt, CbHem, -udtSetting.SeamAll, dpP0)
                    Locate(CbHem, CbNeckPt, -udtSetting.SeamAll, dpP1)

                    DrawCB(CbNeckPt, dpP0)
                    DrawCB(CbHem, dpP1)

                End If
        End Select

        dpP0.x = FSideWaist.x - 0.25
        dpP0.y = FSideWaist.y
        ' The back hem is one arc from the side waist to CbHem, guided 0.25 to the left of the
        ' origin.
        AddArcBP(FSideWaist, dpP0, CbHem)


        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)


        ' AlignPieces gets CfNeckPt and CfHem as the source pair and (0, Cf) and the origin as the
        ' target pair for layer 100. It runs after AddSeams, so the allowance is included.
        dpP0.x = 0
        dpP0.y = udtMeas.Cf
        dpP1.x = 0
        dpP1.y = 0
        AlignPieces(100, CfNeckPt, CfHem, dpP0, dpP1)

        ' The label is placed after alignment, so (-3, 6) is a position in the aligned drawing.
        dpP0.x = -3
        dpP0.y = 6
        gsPieceName = "Corset Stay 1"
        DrawStyleText(dpP0, 100)

    End Sub


    ''' <summary>
    ''' RenaissanceStay with three tabs on the back half of the hem and one on the front half. The
    ''' back hem arc is only measured and divided, not drawn.
    ''' </summary>
    Friend Sub TabbedRenaissanceStay()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        FArmDepth.x = 0
        FArmDepth.y = udtSetting.CfLength - 2
        FSideWaist.x = 0
        FSideWaist.y = 0
        CfNeckPt.x = FChest
        CfNeckPt.y = udtSetting.CfLength
        CbNeckPt.x = -BChest
        CbNeckPt.y = CfNeckPt.y - 1
        CfHem.x = FWaist
        CfHem.y = 0
        CbHem.x = -BWaist
        CbHem.y = 0
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Locate(CfHem, CfNeckPt, -udtSetting.CfWaistDepth, CfHem)


        Select Case udtStyle.BraClosure
            Case 6
                AddLineBP(CfNeckPt, CfHem)
            Case Else
                DrawCF(CfNeckPt, CfHem)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    Locate(CfNeckPt, CfHem, -udtSetting.SeamAll, dpP0)
                    Locate(CfHem, CfNeckPt, -udtSetting.SeamAll, dpP1)

                    DrawCF(CfNeckPt, dpP0)
                    DrawCF(CfHem, dpP1)

                End If
        End Select

        LocateMid(FArmDepth, CfNeckPt, P0)
        dpP0.x = FArmDepth.x + 0.25
        dpP0.y = FArmDepth.y
        AddArcBP(FArmDepth, dpP0, P0)
        dpP0.x = CfNeckPt.x - 0.25
        dpP0.y = CfNeckPt.y
        AddArcBP(CfNeckPt, dpP0, P0)
        LocateMid(FSideWaist, CfHem, P0)

        dpP0.x = FSideWaist.x + 0.25
        dpP0.y = FSideWaist.y

        ' Only the CF half of the front hem is drawn as an arc here; the side half is replaced by
        ' the front tab and the arc to P6 further on.
        dpP0.x = CfHem.x - 0.25
        dpP0.y = CfHem.y
        AddArcBP(CfHem, dpP0, P0)
        DrawMarkings(FArmDepth, FSideWaist)

        LocateMid(FArmDepth, CbNeckPt, P1)
        dpP0.x = FArmDepth.x - 0.25
        dpP0.y = FArmDepth.y
        AddArcBP(FArmDepth, dpP0, P1)
        dpP0.x = CbNeckPt.x + 0.25
        dpP0.y = CbNeckPt.y
        AddArcBP(CbNeckPt, dpP0, P1)

        Locate(CbHem, CbNeckPt, -1, CbHem)
        Select Case udtStyle.BraClosure
            Case 5
                AddLineBP(CbNeckPt, CbHem)

            Case Else
                DrawCB(CbNeckPt, CbHem)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    Locate(CbNeckPt, CbHem, -udtSetting.SeamAll, dpP0)
                    Locate(CbHem, CbNeckPt, -udtSetting.SeamAll, dpP1)

                    DrawCB(CbNeckPt, dpP0)
                    DrawCB(CbHem, dpP1)
                End If
        End Select

        dpP0.x = FSideWaist.x - 0.25
        dpP0.y = FSideWaist.y
        ' LegLength is the length of the back hem arc from FSideWaist to CbHem, with the guide
        ' 0.25 to the left, and every tab position is a fraction of it.
        LegLength = modCalculations.LENGTHOFARC(FSideWaist, dpP0, CbHem)
        dpP1.x = FSideWaist.x + 0.25
        dpP1.y = FSideWaist.y
        ' P6 and P7 are 0.2 and 0.4 of that length along the front hem arc from FSideWaist toward
        ' P0, the front hem midpoint. P2 to P5 are 0.2 to 0.8 along the back arc from CbHem, so an
        ' arc 10 long puts them at 2, 4, 6 and 8.
        LocatePtArc(FSideWaist, dpP1, P0, LegLength * 0.2, P6)
        LocatePtArc(FSideWaist, dpP1, P0, LegLength * 0.4, P7)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * 0.2, P2)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * 0.4, P3)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * 0.6, P4)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * 0.8, P5)

        ' From here on, LegLength is one fifth of the arc and serves as the tab depth.
        LegLength = LegLength * 0.2

        ' P1 is the CB edge continued past CbHem by the tab depth. BraClosure 5 draws it as an
        ' edge; 6 draws it as a marking, plus a longer one by SeamAll when a seam allowance is
        ' set; other values draw nothing there.
        Locate(CbHem, CbNeckPt, -LegLength, P1)
        Select Case udtStyle.BraClosure
            Case 5
                AddLineBP(CbHem, P1)
            Case 6
                Locate(P1, CbHem, -udtSetting.SeamAll, dpP1)
                DrawMarkings(CbHem, P1)
                If udtSetting.SeamAll > 0 Then DrawMarkings(CbHem, dpP1)
        End Select
        ' Back tabs: P1-P2a-P2, P3-P3a-P4a-P4, and P5-P5a ending at a side point found next. The
        ' segments P2-P3 and P4-P5 stay on the hem line, leaving gaps between the three tabs.
        LinePt(P2, CbHem, LegLength, gdRAngle, P2a)
        AddLineBP(P2, P2a)
        AddLineBP(P1, P2a)

        AddLineBP(P2, P3)
        LinePt(P3, P2, LegLength, gdRAngle, P3a)
        AddLineBP(P3, P3a)
        AddLineBP(P5, P4)
        LinePt(P4, P3, LegLength, gdRAngle, P4a)
        AddLineBP(P4, P4a)
        AddLineBP(P3a, P4a)

        LinePt(P5, P4, LegLength, gdRAngle, P5a)
        AddLineBP(P5, P5a)

        ' P1 is reused as the side line continued below FSideWaist by the tab depth, which closes
        ' the last back tab at P5a.
        Locate(FSideWaist, FArmDepth, -LegLength, P1)
        AddLineBP(FSideWaist, P1)

        AddLineBP(P1, P5a)

        ' Front tab: straight down by the tab depth from P6 and P7, joined at the bottom. The line
        ' P0-P7 finishes the front hem, and an arc from FSideWaist to P6 fills in the rest.
        P1.x = P6.x
        P1.y = P6.y - LegLength
        AddLineBP(P6, P1)
        P2.x = P7.x
        P2.y = P1.y
        AddLineBP(P7, P2)
        AddLineBP(P2, P1)
        AddLineBP(P0, P7)

        dpP0.x = FSideWaist.x + 0.25
        dpP0.y = FSideWaist.y
        AddArcBP(FSideWaist, dpP0, P6)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)


        dpP0.x = 0
        dpP0.y = udtMeas.Cf
        dpP1.x = 0
        dpP1.y = 0
        AlignPieces(100, CfNeckPt, CfHem, dpP0, dpP1)

        dpP0.x = -3
        dpP0.y = 6
        gsPieceName = "Corset Stay 1"
        DrawStyleText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Three-panel front (front on 100, center panel on 102, side front on 103), split at two dart
    ''' lines; WaistCincherBack then draws the back. Both run inside one Try, so a failure in either
    ''' is reported under this method's name.
    ''' </summary>
    Friend Sub WaistCincher()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Dim A As Point2d, B As Point2d, C As Point2d, D As Point2d, O As Point2d
            BustCupAdjustment(BustAdj)
            ' GetFrontDartPoint fills both dart points. FLDartPoint.Y is then replaced by
            ' -HipDepth/2, so the dart bottoms sit half the hip depth below the waist.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)
            'I needed to change the d as  the length of the cincher
            FLDartPoint.Y = -(udtSetting.HipDepth / 2)
            ' Pieces end FinLength below the waist. NumFTorsoDarts is then forced to 1 in the
            ' shared style settings and stays that way after this routine.
            FrontFinLength = -udtSetting.FinLength
            udtStyle.NumFTorsoDarts = 1
            Depth = udtMeas.Cb / 2
            ' FWDart is half of GetFrontDartWidth's result, so each leg below sits a quarter of
            ' that full width to either side of its dart line.
            FWDart = GetFrontDartWidth(FWaist, FHip)
            FWDart = FWDart / 2
            ' CalcSheathSideBustDart fills FSideWaist and FArmDepth among its outputs. The next
            ' lines replace only FSideWaist.x and FArmDepth.y, so FSideWaist.y and FArmDepth.x
            ' keep the values it produced.
            CalcSheathSideBustDart(A, B, FSideWaist, FArmDepth, C, D)
            CalcAngle(FUDartPoint, A, B)

            ' The side waist sits 1.5 inside the hip width, and S sits at the full hip on the hem
            ' line; with FHip 18 the side flares from x = -16.5 to -18. The top edge is 3 below
            ' the dart point.
            FSideWaist.x = -(FHip - 1.5)
            FArmDepth.y = FUDartPoint.Y - 3

            Depth = udtMeas.Cb / 2
            Dim E As Point2d  ' Point B  origin, A Chest at shoulder, C Bustpoint, B side, D bust side. E is the Left  dart point and F is the right dart point
            Dim N As Point2d
            Dim S As Point2d
            Dim t As Point2d
            Dim v As Point2d
            Dim w As Point2d
            Dim x As Point2d
            t.x = FUDartPoint.X + FWDart / 2
            t.y = 0
            v.x = FUDartPoint.X - FWDart / 2
            v.y = 0

            x.x = FUDartPoint.X - 3 - FWDart / 2
            x.y = 0
            w.x = FUDartPoint.X - 3 + FWDart / 2
            w.y = 0

            ' E and N bound the second panel line, 3 left of the dart, with N on the hem.
            ' FUDartPoint.Y and E.y are then lowered to FArmDepth.y, so both apexes sit on the top
            ' edge rather than at the height GetFrontDartPoint gave.
            E.x = FUDartPoint.X - 3
            E.y = FUDartPoint.Y
            N.x = E.x  'Lower bust point
            N.y = FrontFinLength ' 0 would be the Cintch if bones ended at the waist, front design would be the finlength
            S.x = -FHip
            S.y = FrontFinLength
            FUDartPoint.Y = FArmDepth.y
            E.y = FUDartPoint.Y
            '
            ' open the neckline to the armscye
            '
            CfNeckPt.x = 0
            ' The CF edge runs from the top edge down to the hem at FrontFinLength.
            CfNeckPt.y = FArmDepth.y
            CfHem.x = 0
            CfHem.y = FrontFinLength

            ' open the neckline of the pattern to the armscye
            Select Case udtStyle.BraClosure
                ' BraClosure 2 draws the CF fold line plus a strip 1 wide to its right. Any other
                ' value draws a plain CF edge.
                Case 2
                    DrawCF(CfNeckPt, CfHem)
                    dpP0.x = CfNeckPt.x + 1
                    dpP0.y = CfNeckPt.y
                    AddLineBP(CfNeckPt, dpP0)
                    dpP0.x = CfNeckPt.x + 1
                    dpP0.y = CfNeckPt.y
                    dpP1.x = CfHem.x + 1
                    dpP1.y = CfHem.y
                    AddLineBP(dpP0, dpP1)
                    dpP1.x = CfHem.x + 1
                    dpP1.y = CfHem.y
                    AddLineBP(CfHem, dpP1)

                Case Else  'one piece front and side front
                    AddLineBP(CfNeckPt, CfHem)

            End Select

            AddLineBP(CfNeckPt, FUDartPoint) 'added for grainline all the way to the shoulder line
            ' Front piece: top edge to FUDartPoint, dart leg down to t on the waist, on to
            ' FLDartPoint and 3 below the hem height, then a straight hem back to CfHem, so the
            ' hem drops 3 toward the dart.
            AddLineBP(FUDartPoint, t)
            AddLineBP(t, FLDartPoint)
            dpP1.x = FLDartPoint.x
            dpP1.y = FrontFinLength - 3
            AddLineBP(FLDartPoint, dpP1)

            dpP1.x = FLDartPoint.x
            dpP1.y = FrontFinLength - 3
            AddLineBP(CfHem, dpP1)

            gActiveCAD.SetLayer(-1, 102) 'Center Corset Panel Layer
            gActiveCAD.SetColor(-1, colUSFront)
            ' Center panel: on one side the dart leg v, FLDartPoint and the dart bottom 3 lower;
            ' on the other, the top edge to E and the leg w down to N. The hem runs from the dart
            ' bottom to 1.5 below N.
            AddLineBP(v, FUDartPoint)
            dpP0.x = v.x - 0.5
            dpP0.y = FArmDepth.y
            dpP1.x = v.x - 0.5
            dpP1.y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            dpP0.x = 0
            dpP0.y = O.y
            dpP1.x = O.x - 15
            dpP1.y = O.y

            AddLineBP(FUDartPoint, E)
            AddLineBP(E, w)
            AddLineBP(v, FLDartPoint)
            dpP1.x = FLDartPoint.x
            dpP1.y = FrontFinLength - 3
            AddLineBP(FLDartPoint, dpP1)

            dpP0.x = E.x
            dpP1.y = FrontFinLength - 3
            AddLineBP(w, N)
            dpP1.x = N.x
            dpP1.y = N.y - 1.5
            AddLineBP(N, dpP1)
            dpP0.x = FLDartPoint.x
            dpP0.y = FrontFinLength - 3
            dpP1.x = N.x
            dpP1.y = N.y - 1.5
            AddLineBP(dpP0, dpP1)


            gActiveCAD.SetLayer(-1, 103) 'Center Corset Panel Layer
            gActiveCAD.SetColor(-1, colUSSFront)
            ' Side front: from FArmDepth along the top to E, down leg x to N and 1.5 lower, plus
            ' the side seam and a hem arc to S, which joins the same point below N.
            AddLineBP(FArmDepth, E)
            AddLineBP(E, x)
            AddLineBP(x, N)
            dpP1.x = N.x
            dpP1.y = N.y - 1.5
            AddLineBP(N, dpP1)

            AddLineBP(FArmDepth, FSideWaist)
            ' create a text that is the side front length
            gdFSideseamLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
            ' gdFSideseamLength has just been stored from FArmDepth to FSideWaist, ready for
            ' WaistCincherBack. The hem arc at the side is guided by a point 0.25 above S.
            dpP0.x = S.X
            dpP0.y = S.Y + 0.25
            AddArcBP(FSideWaist, dpP0, S)
            dpP1.x = N.x
            dpP1.y = N.y - 1.5
            AddLineBP(S, dpP1)

            dpP0.x = x.x - 1
            dpP0.y = FArmDepth.y
            dpP1.x = x.x - 1
            dpP1.y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            dpP0.x = -3
            dpP0.y = FArmDepth.y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.x = w.x + 0.5
            dpP0.y = FArmDepth.y - 1
            gsPieceName = "Front Center Panel"
            DrawText(dpP0, 102)
            dpP0.x = FArmDepth.x + 1
            dpP0.y = FArmDepth.y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 103)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

            ' The offsets build up: the center panel moves 4 left and the side front 9 left, while
            ' the front stays on the CF.
            dpP0.x = -4
            dpP0.y = 0
            SeparatePieces(102, dpP0)
            dpP0.x = dpP0.x - 5
            SeparatePieces(103, dpP0)
            ' The back is drafted here, after gdFSideseamLength has been stored.
            Call WaistCincherBack()

        Catch ex As Exception
            ' GetCurrentMethod inside this Catch names WaistCincher even when WaistCincherBack
            ' threw. The exception goes to GeneralError and is not rethrown, and entities already
            ' added remain in the drawing.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    Friend Sub WaistCincherBack()


        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Dart bottoms sit half the hip depth below the waist and the hem at -FinLength, matching
        ' the front. NumBTorsoDarts is then forced to 1 for later code.
        BLDartPoint.Y = -(udtSetting.HipDepth / 2)
        BackFinLength = -udtSetting.FinLength


        udtStyle.NumBTorsoDarts = 1
        Depth = udtMeas.Cb / 2
        ' BArmDepth starts BChest in from CB at Depth (half of Cb), and BSideWaist sits 1.5 inside
        ' the hip width, mirroring the front's flare out to S at the full hip.
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth

        BSideWaist.x = -(gdBodyWidth - (BHip - 1.5))
        BSideWaist.y = 0

        Dim E As Point2d  ' E is the upper point of the side panel seam
        Dim N As Point2d
        Dim S As Point2d
        Dim w As Point2d
        Dim x As Point2d
        Dim c As Double

        S.x = -(gdBodyWidth - BHip)
        S.y = BackFinLength
        c = GetBackDartWidth(BWaist, BHip)
        c = c / 2
        FWaistLeftDt.x = BUDartPoint.x - c / 2
        FWaistLeftDt.y = 0
        FWaistRightDt.x = BUDartPoint.x + c / 2
        FWaistRightDt.y = 0

        x.x = BUDartPoint.x + 3 - c / 2
        x.y = 0
        w.x = BUDartPoint.x + 3 + c / 2
        w.y = 0
        ' BArmDepth is re-placed from the front's stored side seam length. BUDartPoint.Y then
        ' takes its height, so the top edge, E included, is level at the armscye depth.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BUDartPoint.Y = BArmDepth.Y
        E.x = BUDartPoint.x + 3
        E.y = BUDartPoint.y
        N.x = E.x
        N.y = BackFinLength
        ' create project for back shoulder darts and the final half shoulder line
        CalcBackShoulderDarts()
        ' ShoulderPt copies the back shoulder global after CalcBackShoulderDarts runs, and the
        ' armhole guide fields are set from it.
        ShoulderPt.x = gdpBShldPt.x
        ShoulderPt.y = gdpBShldPt.y

        UArmMid.x = ShoulderPt.x - 0.125
        UArmMid.y = ShoulderPt.y - 0.75

        ArmscyeTop.x = UArmMid.x - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - BArmDepth.y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

        LArmMid.x = ArmscyeTop.x
        LArmMid.y = ArmscyeTop.y - 0.25

        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = BArmDepth.y

        CbHem.x = -gdBodyWidth
        CbHem.y = BackFinLength

        ' BraClosure 1 makes the CB a marking with a strip 1 wide to its left. Any other value
        ' draws a plain CB edge.
        Select Case udtStyle.BraClosure
            Case 1
                DrawMarkings(CbNeckPt, CbHem)
                dpP0.x = CbNeckPt.x - 1
                dpP0.y = CbNeckPt.y

                AddLineBP(CbNeckPt, dpP0)
                dpP0.x = CbNeckPt.x - 1
                dpP0.y = CbNeckPt.y
                dpP1.x = CbHem.x - 1
                dpP1.y = CbHem.y
                AddLineBP(dpP0, dpP1)
                dpP1.x = CbHem.x - 1
                dpP1.y = CbHem.y
                AddLineBP(CbHem, dpP1)

            Case Else
                AddLineBP(CbNeckPt, CbHem)

        End Select

        ' Back piece: top edge from CB to the dart line, the left leg down to BLDartPoint and 3
        ' below it, and a straight hem back to CbHem.
        dpP0.x = -gdBodyWidth
        dpP0.y = BArmDepth.y
        dpP1.x = BUDartPoint.x
        dpP1.y = BArmDepth.y
        AddLineBP(dpP0, dpP1)
        AddLineBP(BUDartPoint, FWaistLeftDt)
        AddLineBP(FWaistLeftDt, BLDartPoint)
        dpP1.x = BLDartPoint.x
        dpP1.y = BLDartPoint.y - 3
        AddLineBP(BLDartPoint, dpP1)
        dpP0.x = -gdBodyWidth
        dpP0.y = BackFinLength
        dpP1.x = BLDartPoint.x
        dpP1.y = BLDartPoint.y - 3
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' Center panel: top edge to E, the right dart leg down to BLDartPoint and 3 below, and
        ' from E leg x down to N, with a hem joining the two bottoms.
        AddLineBP(BUDartPoint, E)
        AddLineBP(BUDartPoint, FWaistRightDt)
        AddLineBP(FWaistRightDt, BLDartPoint)
        dpP1.x = BLDartPoint.x
        dpP1.y = BLDartPoint.y - 3
        AddLineBP(BLDartPoint, dpP1)
        dpP0.x = FWaistRightDt.x + 1
        dpP0.y = BArmDepth.y - 2
        dpP1.x = FWaistRightDt.x + 1
        dpP1.y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)

        AddLineBP(E, x)
        AddLineBP(x, N)
        dpP1.x = N.x
        dpP1.y = N.y - 1.5
        AddLineBP(N, dpP1)


        dpP0.x = BLDartPoint.x
        dpP0.y = BLDartPoint.y - 3
        dpP1.x = N.x
        dpP1.y = N.y - 1.5
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)
        ' Side back: top from BArmDepth to E, leg w down to N and 1.5 below it, and the side seam
        ' with a hem arc to S, which joins the same point.
        AddLineBP(BArmDepth, E)


        AddLineBP(E, w)
        AddLineBP(w, N)
        dpP1.x = N.x
        dpP1.y = N.y - 1.5
        AddLineBP(N, dpP1)

        AddLineBP(BArmDepth, BSideWaist)
        dpP0.x = S.x
        dpP0.y = S.y + 0.25
        AddArcBP(BSideWaist, dpP0, S)
        dpP1.x = N.x
        dpP1.y = N.y - 1.5
        AddLineBP(S, dpP1)

        dpP0.x = BArmDepth.x - 2
        dpP0.y = BArmDepth.y - 2
        dpP1.x = BArmDepth.x - 2
        dpP1.y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        dpP0.x = -(gdBodyWidth - 1)
        dpP0.y = BArmDepth.y - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.x = BUDartPoint.x + 1
        dpP0.y = BArmDepth.y - 1
        gsPieceName = "Back Center Panel"
        DrawText(dpP0, 105)

        dpP0.x = BArmDepth.x - 3
        dpP0.y = BArmDepth.y - 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 106)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)

        ' The side back moves FHip + 2 left (20 for FHip 18), the center panel 5 further and the
        ' back 5 further again. gdSideBackXOffset and gdBackXOffset keep the first and last
        ' offsets, -20 and -30 in that case.
        dpP0.x = -(FHip + 2)
        dpP0.y = 0
        SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.x
        dpP0.x = dpP0.x - 5
        SeparatePieces(105, dpP0)
        dpP0.x = dpP0.x - 5
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.x
    End Sub
    ''' <summary>
    ''' Front (layer 100) and stomacher (layer 101) for a corset laced at the front. The front
    ''' overlaps the stomacher, and circle markings at P0 and P1 on both pieces line them up.
    ''' </summary>
    Friend Sub SixteenLateCorsetFront()  'Sixteenth century lacing on the front
        Try
            ' I can add frogging as well as a center back lacing
            gActiveCAD.SetLayer(-1, 100)

            gActiveCAD.SetColor(-1, colUFront)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)


            Dim frontDifference As Double
            Dim l As Double
            l = udtMeas.Cb
            Depth = udtMeas.Cf / 3 * 2
            ' Depth starts at two thirds of Cf, loses Depth + 1 - Cb/2, and gains 0.375, so it
            ' always ends at Cb/2 - 0.625 whatever Cf is. Cf 15 and Cb 16 give 10, a difference of
            ' 3, and a final 7.375.
            frontDifference = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (frontDifference) + 0.375  ' 3 at the front and 1/4 at the sides

            ' Both hems sit on the waistline here.
            FrontFinLength = 0 ' this is the length of skitrts in front
            BackFinLength = 0  'the finlength at center back and in the back is the same

            ' FArmDepth is found from the chest point at height Depth and the hip point on the hem
            ' line, by Armdrop, then raised by 1/2.
            dpP0.x = -FChest
            dpP0.y = Depth
            dpP1.x = -FHip
            dpP1.y = FrontFinLength

            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.y = FArmDepth.y + 1 / 2

            FSideWaist.x = -FWaist
            FSideWaist.y = FrontFinLength
            ' The CF neck is FNeckDepth above the dart point GetFrontDartPoint gave, and the CF
            ' waist point drops CfWaistDepth below the waistline.
            CfNeckPt.x = 0
            CfNeckPt.y = FUDartPoint.y + udtSetting.FNeckDepth
            CfWaistPt.x = 0
            CfWaistPt.y = -udtSetting.CfWaistDepth

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' Neck and shoulder are copied from the globals CalcNeckShoulderPoints fills. With a
            ' shoulder length set, the shoulder is raised 1/4, Locate is given -ShoulderLength
            ' from NeckPt, and gdFShLth keeps the resulting length.
            NeckPt.x = gdpFNeckPt.x : NeckPt.y = gdpFNeckPt.y
            ShoulderPt.x = gdpFShldPt.x : ShoulderPt.y = gdpFShldPt.y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.y = gdpFShldPt.y + 1 / 4
            'create the required shoulder length
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = modCalculations.LINELENGTH(NeckPt, ShoulderPt)

            ' UArmMid sits 1/8 out and 3/4 below the shoulder. ArmscyeTop is offset 1/4 minus
            ' FChestWidth from it, at the height halfway between the shoulder and FArmDepth plus
            ' FChestLevel. ArmscyeBottom starts on ArmscyeTop, and LArmMid is 1/4 below it.
            UArmMid.x = ShoulderPt.x + 1 / 8
            UArmMid.y = ShoulderPt.y - 3 / 4
            ArmscyeTop.x = UArmMid.x + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - FArmDepth.y) / 2 + udtSetting.FChestLevel
            ArmscyeBottom.x = ArmscyeTop.x
            ArmscyeBottom.y = ArmscyeTop.y
            LArmMid.x = ArmscyeTop.x
            LArmMid.y = ArmscyeTop.y - 1 / 4

            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            dpP0.x = NeckPt.x
            dpP0.y = CfNeckPt.y
            ' dpP0 shares CfNeckPt's height, so LegLength is the horizontal gap from CF to the
            ' neck point. P0 is a third of that gap left of CF and 4 below the waist; a gap of 3
            ' gives P0 = (-1, -4).
            LegLength = modCalculations.LINELENGTH(dpP0, CfNeckPt)
            P0.x = -(LegLength / 3)
            P0.y = -4
            dpP2.x = NeckPt.x
            dpP2.y = CfNeckPt.y
            ' FindInt gets the line from NeckPt to P0 and the level line through CfNeckPt, and
            ' writes P1 on the stomacher's top edge.
            FindInt(NeckPt, P0, CfNeckPt, dpP2, P1)
            AddLineBP(CfNeckPt, P1)
            CircleMarking(P1)
            DrawCF(CfNeckPt, CfWaistPt)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
            If udtSetting.SeamAll > 0 Then
                dpP1.x = CfNeckPt.x
                dpP1.y = CfNeckPt.y + udtSetting.SeamAll
                DrawCF(CfNeckPt, dpP1)
                dpP1.x = CfWaistPt.x
                dpP1.y = CfWaistPt.y - udtSetting.SeamAll
                DrawCF(CfWaistPt, dpP1)
            End If

            dpP0.x = 0
            dpP0.y = 0
            ' The place-on-fold text goes at the origin, turned by gdRAngle to lie along the CF
            ' line.
            DrawPlaceOnFoldText(dpP0, gdRAngle)


            ' The stomacher's lower edge is an arc from P0 to CfWaistPt, guided by a point just
            ' inside P0 and 1/4 below it; its side is the line from P1 down to P0.
            dpP1.x = -(LegLength / 3 - 1 / 20)
            dpP1.y = -4 - 1 / 4
            AddArcBP(P0, dpP1, CfWaistPt)
            AddLineBP(P1, P0)
            ' P0 is moved 3 from the original lower corner toward P1 and marked, so the front's
            ' edge from NeckPt ends at this marking rather than at the corner.
            dpP0.x = -(LegLength / 3)
            dpP0.y = -4
            Locate(dpP0, P1, 3, P0)
            CircleMarking(P0)

            dpP0.x = -3
            dpP0.y = CfNeckPt.y - 2
            gsPieceName = "Stomacher"
            DrawText(dpP0, 101)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Front piece on layer 100: an edge from the neck point to P0, the shoulder line, the
            ' armhole, the side seam, and a hem arc from the side waist to P0. Its circles at P0
            ' and P1 repeat the stomacher's marks.
            AddLineBP(NeckPt, P0)
            CircleMarking(P0)
            CircleMarking(P1)

            ' DrawFrontShoulderLine writes FShoulderRight and FShoulderLeft through its arguments.
            ' DrawFrontArmhole is given the guide points set above.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, FShoulderRight, FShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeBottom)
            AddLineBP(FArmDepth, FSideWaist)
            dpP0.x = FArmDepth.x + 3
            dpP0.y = FArmDepth.y - 1
            dpP1.x = FArmDepth.x + 3
            dpP1.y = FSideWaist.y + 1
            DrawGrainline(dpP0, dpP1)
            dpP0.x = FSideWaist.x + 1 / 4
            dpP0.y = FSideWaist.y
            AddArcBP(FSideWaist, dpP0, P0)
            'this is the neck to side waist, place that in the Global Variable gdFSideWaist
            gdpFSideWaist.x = FSideWaist.x

            ' Only gdpFSideWaist.x was updated just before. The side seam length is stored here
            ' for SixteenLateCorsetBack.
            gdFSideseamLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
            dpP0.x = FArmDepth.x + 2
            dpP0.y = FArmDepth.y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            ' The stomacher moves 5 to the right, clear of the front, which extends toward
            ' negative x.
            dpP0.x = 5
            dpP0.y = 0
            SeparatePieces(101, dpP0)

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back bodice on layer 104. The neckline and center back come from shared helpers, followed by
    ''' a shoulder line and an armhole. It relies on gdFSideseamLength from SixteenLateCorsetFront.
    ''' </summary>
    Friend Sub SixteenLateCorsetBack()


        gActiveCAD.SetLayer(-1, 104)

        gActiveCAD.SetColor(-1, colUBack)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        ' CalcNeckShoulderPoints is given 0 in place of a bust adjustment for the back neck and
        ' shoulder globals.
        CalcNeckShoulderPoints(0)

        BackFinLength = 0  'the finlength at center back and in the back is the same
        Dim baus As Double, l As Double

        l = udtMeas.Cb
        ' Depth is half of Cb (the * 1 leaves it unchanged). BArmDepth starts Armdrop below that
        ' and BChest in from CB.
        Depth = udtMeas.Cb / 2 * 1
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth - udtSetting.Armdrop

        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = BackFinLength

        CbNeckPt.x = -(gdBodyWidth - baus)
        CbNeckPt.y = 3
        'place markings for CB closing

        CbWaistPt.x = -(gdBodyWidth - baus)
        CbWaistPt.y = BackFinLength

        ' DrawBackNeckline and DrawCenterBack receive the hem level, seam allowance, layer and
        ' color as arguments. The CB runs down to BackFinLength less CbExtension, which here means
        ' CbExtension below the waist.
        DrawBackNeckline(BackFinLength, 104, colUBack)
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, udtSetting.SeamAll, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim BNeckPt As Point2d = New Point2d

        ' Neck and shoulder come from the globals filled by CalcNeckShoulderPoints and feed
        ' DrawBackShoulderLine.
        BNeckPt.X = gdpBNeckPt.x : BNeckPt.Y = gdpBNeckPt.y
        ShoulderPt.x = gdpBShldPt.x : ShoulderPt.y = gdpBShldPt.y
        gdpBSideWaist.x = BSideWaist.x  'saves for the length of the armhole bottom
        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        UArmMid.x = ShoulderPt.x - 1 / 8
        UArmMid.y = ShoulderPt.y - 3 / 4

        ' ArmscyeTop.y uses BArmDepth.y before the Locate below moves BArmDepth, so it is based on
        ' Depth - Armdrop rather than on the final armscye point.
        ArmscyeTop.x = UArmMid.x - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - BArmDepth.y) / 2 + udtSetting.BChestLevel

        ' BArmDepth is re-placed from the front's side seam length. The armhole is drawn to it,
        ' and the side seam and waistline close the piece.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(CbWaistPt, BSideWaist)

        dpP0.x = -(gdBodyWidth - 4)
        dpP0.y = 4
        gsPieceName = "Bodice Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' The back moves 8 left, and gdSloperXOffset and gdBackXOffset record -8.
        dpP0.x = -8
        dpP0.y = 0
        SeparatePieces(104, dpP0)
        'add to the off set of the back for side backs.
        gdSloperXOffset = dpP0.x
        gdBackXOffset = dpP0.x

    End Sub
    ''' <summary>
    ''' Six separate panels drafted side by side from fractions of the chest, waist and hip: center
    ''' front (101), front (100), side front (102), side panel (105), side back (104) and back
    ''' (107). Each panel gets a waist marking line and arcs for its long edges.
    ''' </summary>
    Friend Sub PanelCorsetFront()
        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        Dim CfWaist As Point2d, CfBust As Point2d, CfHip As Point2d
        Dim FrontMid As Point2d, CfBust14 As Point2d, BustLeft14 As Point2d, CfWaist14 As Point2d, WaistLeft14 As Point2d
        Dim CfHip14 As Point2d, HipLeft14 As Point2d
        Dim SideMid As Point2d, SideCfBust As Point2d, SideBustLeft As Point2d, SideCfWaist As Point2d, SideWaistLeft As Point2d
        Dim SideCfHip As Point2d, SideHipLeft As Point2d
        Dim SideCfHem As Point2d, SideHipHem As Point2d, SideWaist As Point2d
        Dim BackWaist As Point2d, BackWaist14 As Point2d
        Dim BackHip As Point2d, BackHip14 As Point2d

        ' SideCfHem, SideHipHem and SideWaist share x = -gdBodyWidth/2, the center column of the
        ' side panel. SideCfHem is later moved to the height of the back bust point.
        SideCfHem.X = -gdBodyWidth / 2
        SideCfHem.Y = udtSetting.CfLength - 1
        SideHipHem.X = SideCfHem.X
        SideHipHem.Y = -udtSetting.FinLength
        SideWaist.X = SideCfHem.X
        SideWaist.Y = 0

        ' The CF top is at CfLength and the CB top 1 higher. The hems are FinLength below the
        ' waist plus the CF or CB waist depth.
        CfNeckPt.x = 0
        CfNeckPt.y = udtSetting.CfLength
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtSetting.CfLength + 1
        CfHem.x = 0
        CfHem.y = -(udtSetting.FinLength + udtSetting.CfWaistDepth)
        CbHem.X = -gdBodyWidth
        CbHem.Y = -(udtSetting.FinLength + udtSetting.CbWaistDepth)


        ' The front chest fractions add up to the whole FChest: 0.14 for the center front, 0.14 +
        ' 0.17 for the front, 0.11 + 0.19 for the side front and 0.25 for the side panel's front
        ' half, 1.00 in all. The back chest splits as 0.25 side panel, 0.125 + 0.125 side back and
        ' 0.5 back.
        CfWaist.X = -FWaist * 0.14
        CfWaist.Y = 0
        CfBust.X = -FChest * 0.14
        CfBust.Y = udtSetting.CfLength + 1 / 2
        CfHip.X = -FHip * 0.14
        CfHip.Y = -udtSetting.FinLength
        dpP0.X = 0
        dpP0.Y = 0
        ' FrontMid is placed gdBodyWidth/2/3 from the origin toward SideWaist (3 for a body width
        ' of 18). The front panel's bust and hip edges are measured from it, and its waist points
        ' are placed along the waistline.
        Locate(dpP0, SideWaist, gdBodyWidth / 2 / 3, FrontMid)
        CfBust14.X = FrontMid.X + FChest * 0.14
        CfBust14.Y = udtSetting.CfLength + 1 / 2
        BustLeft14.X = FrontMid.X - FChest * 0.17
        BustLeft14.Y = udtSetting.CfLength
        Locate(FrontMid, dpP0, FWaist * 0.14, CfWaist14)
        Locate(FrontMid, SideWaist, FWaist * 0.12, WaistLeft14)
        CfHip14.X = FrontMid.X + FHip * 0.14
        CfHip14.Y = -udtSetting.FinLength
        HipLeft14.X = FrontMid.X - FHip * 0.12
        HipLeft14.Y = -udtSetting.FinLength

        ' SideMid is the same distance in from SideWaist toward the origin and is the center of
        ' the side front panel.
        Locate(SideWaist, dpP0, gdBodyWidth / 2 / 3, SideMid)
        SideCfBust.X = SideMid.X + FChest * 0.11
        SideCfBust.Y = udtSetting.CfLength
        SideBustLeft.X = SideMid.X - FChest * 0.19
        SideBustLeft.Y = udtSetting.CfLength
        Locate(SideMid, dpP0, FWaist * 0.11, SideCfWaist)
        Locate(SideMid, SideWaist, FWaist * 0.14, SideWaistLeft)
        SideCfHip.X = SideMid.X + FHip * 0.11
        SideCfHip.Y = -udtSetting.FinLength
        SideHipLeft.X = SideMid.X - FHip * 0.14
        SideHipLeft.Y = -udtSetting.FinLength
        ' FSideWaist and BSideWaist are the side panel's waist points, 0.35 FWaist to the right of
        ' SideWaist and 0.25 BWaist to its left.
        FSideWaist.X = SideWaist.X + FWaist * 0.35
        FSideWaist.Y = 0

        BSideWaist.X = SideWaist.X - BWaist * 0.25
        BSideWaist.Y = 0

        Dim armBust As Point2d = New Point2d
        armBust.X = SideCfHem.X + FChest * 0.25
        armBust.Y = udtSetting.CfLength

        Dim armBustBack As Point2d = New Point2d
        armBustBack.X = SideCfHem.X - BChest * 0.25
        armBustBack.Y = udtSetting.CfLength

        Dim side As Point2d = New Point2d
        side.X = SideCfHem.X + FHip * 0.35
        side.Y = -udtSetting.FinLength

        Dim sideBack As Point2d = New Point2d
        sideBack.X = SideCfHem.X - BHip * 0.3
        sideBack.Y = -udtSetting.FinLength

        Dim midWaistBack As Point2d = New Point2d
        ' The back panel reaches half of each back measure in from CB, except at the hip, where it
        ' reaches 0.4 of BHip.
        midWaistBack.X = -(gdBodyWidth - BWaist * 0.5)
        midWaistBack.Y = 0
        Dim midBustBack As Point2d = New Point2d
        midBustBack.X = -(gdBodyWidth - BChest * 0.5)
        midBustBack.Y = udtSetting.CfLength

        Dim midHipBack As Point2d = New Point2d
        midHipBack.X = -(gdBodyWidth - BHip * 0.4)
        midHipBack.Y = -udtSetting.FinLength

        Dim CbWaist As Point2d = New Point2d
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        ' CbWaist lies midway between CB and SideWaist, at the center of the side back panel; its
        ' waist points lie BWaist/8 to either side.
        LocateMid(dpP0, SideWaist, CbWaist)
        Locate(CbWaist, dpP0, BWaist * 0.125, BackWaist14)
        Locate(CbWaist, SideWaist, BWaist * 0.125, BackWaist)

        Dim BackBustCenter As Point2d = New Point2d
        Dim BBust As Point2d = New Point2d

        BackBustCenter.X = CbWaist.X - BChest * 0.125
        BackBustCenter.Y = udtSetting.CfLength


        BBust.X = CbWaist.X + BChest * 0.125  '1/2 back bust width
        BBust.Y = udtSetting.CfLength

        BackHip14.X = CbWaist.X - BHip * 0.125
        BackHip14.Y = -udtSetting.FinLength

        BackHip.X = CbWaist.X + BHip * 0.125  ' 1/2 back hip width
        BackHip.Y = -udtSetting.FinLength

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.x = 0 : dpP0.y = 0
        ' Each panel gets a marking line across its waist; this one runs from CF to CfWaist.
        DrawMarkings(dpP0, CfWaist)

        Select Case udtStyle.BraClosure
            Case 2
                DrawCF(CfNeckPt, CfHem)
                dpP0.x = CfNeckPt.x + 1
                dpP0.y = CfNeckPt.y
                AddLineBP(CfNeckPt, dpP0)
                dpP0.x = CfNeckPt.x + 1
                dpP0.y = CfNeckPt.y
                dpP1.x = CfHem.x + 1
                dpP1.y = CfHem.y
                AddLineBP(dpP0, dpP1)
                dpP1.x = CfHem.x + 1
                dpP1.y = CfHem.y
                AddLineBP(CfHem, dpP1)
            Case Else  'one piece front and side front
                AddLineBP(CfNeckPt, CfHem)
        End Select

        dpP0.x = -1 / 4
        dpP0.y = CfNeckPt.y
        AddArcBP(CfNeckPt, dpP0, CfBust)
        ' The center front hem drops the full waist depth at CF and 3/4 of it at the panel edge.
        ' The long edge is an arc from CfBust through CfWaist to CfHip.
        CfHip.y = CfHip.y - udtSetting.CfWaistDepth * 3 / 4
        AddLineBP(CfHem, CfHip)
        AddArcBP(CfBust, CfWaist, CfHip)
        dpP0.x = -1
        dpP0.y = -1
        gsPieceName = "Center Front"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        DrawMarkings(CfWaist14, WaistLeft14)
        ' Front panel: the top is raised 1 at its left, and the hem drops 3/4 of CfWaistDepth at
        ' its right and 1/2 at its left. The right edge is one arc through CfWaist14; the left
        ' edge is two arcs meeting at WaistLeft14.
        BustLeft14.y = BustLeft14.y + 1
        dpP0.x = BustLeft14.x + 1 / 4
        dpP0.y = BustLeft14.y
        AddArcBP(CfBust14, dpP0, BustLeft14)
        CfHip14.y = CfHip14.y - udtSetting.CfWaistDepth * 3 / 4
        HipLeft14.y = HipLeft14.y - udtSetting.CfWaistDepth * 1 / 2
        AddLineBP(CfHip14, HipLeft14)
        AddArcBP(CfBust14, CfWaist14, CfHip14)
        dpP0.x = BustLeft14.x
        dpP0.y = BustLeft14.y - 1 / 4
        AddArcBP(BustLeft14, dpP0, WaistLeft14)
        dpP0.x = WaistLeft14.x
        dpP0.y = WaistLeft14.y - 1 / 4
        AddArcBP(WaistLeft14, dpP0, HipLeft14)

        dpP0.x = FrontMid.x
        dpP0.y = BustLeft14.y - 1
        dpP1.x = dpP0.x
        dpP1.y = HipLeft14.y + 1  'add from C.F. hem point
        DrawGrainline(dpP0, dpP1)
        dpP0.x = WaistLeft14.x + 1 / 2
        dpP0.y = -1
        gsPieceName = "Front"
        DrawStyleText(dpP0, 100)

        'Side Front panel
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        DrawMarkings(SideCfWaist, SideWaistLeft)
        ' Side front panel: the top is raised 1 on the right and 1/2 on the left, and the hem
        ' drops 1/2 and 1/4 of CfWaistDepth, so the hem drop keeps shrinking from CF outward. Both
        ' sides are two arcs meeting at the waist points.
        SideCfBust.y = SideCfBust.y + 1
        SideBustLeft.y = SideBustLeft.y + 1 / 2
        dpP0.x = SideCfBust.x - 1 / 4
        dpP0.y = SideCfBust.y
        AddArcBP(SideCfBust, dpP0, SideBustLeft)
        SideCfHip.y = SideCfHip.y - udtSetting.CfWaistDepth * 1 / 2
        SideHipLeft.y = SideHipLeft.y - udtSetting.CfWaistDepth * 1 / 4
        AddLineBP(SideCfHip, SideHipLeft)
        dpP0.x = SideCfBust.x
        dpP0.y = SideCfBust.y - 1 / 4
        AddArcBP(SideCfBust, dpP0, SideCfWaist)
        dpP0.x = SideCfWaist.x
        dpP0.y = SideCfWaist.y - 1 / 4
        AddArcBP(SideCfWaist, dpP0, SideCfHip)
        dpP0.x = SideBustLeft.x
        dpP0.y = SideBustLeft.y - 1 / 4
        AddArcBP(SideBustLeft, dpP0, SideWaistLeft)
        dpP0.x = SideWaistLeft.x
        dpP0.y = SideWaistLeft.y - 1 / 4
        AddArcBP(SideWaistLeft, dpP0, SideHipLeft)

        dpP0.x = SideMid.x
        dpP0.y = SideBustLeft.y - 1
        dpP1.x = dpP0.x
        dpP1.y = SideHipLeft.y + 1
        DrawGrainline(dpP0, dpP1)
        dpP0.x = SideWaistLeft.x + 1 / 4
        dpP0.y = -1
        gsPieceName = "Side Front"
        DrawText(dpP0, 102)

        'Beginning of Side Panel Placement
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' Side panel: a top arc from the front bust point (raised 1/2) through SideCfHem to the
        ' back bust point (lowered 1/2), and a hem arc from side (dropped 1/4 of CfWaistDepth) to
        ' sideBack (raised 0.67 of CbWaistDepth). Each side is one arc through FSideWaist or
        ' BSideWaist.
        armBust.y = armBust.y + 1 / 2
        armBustBack.y = armBustBack.y - 1 / 2
        SideCfHem.y = armBustBack.y

        ' The waist marking is drawn in two halves, behind and in front of the panel's center
        ' column.
        DrawMarkings(SideWaist, BSideWaist)
        DrawMarkings(FSideWaist, SideWaist)


        AddArcBP(armBust, SideCfHem, armBustBack)
        dpP0.x = SideHipHem.x
        dpP0.y = side.y
        side.y = side.y - udtSetting.CfWaistDepth * 1 / 4
        sideBack.y = sideBack.y + udtSetting.CbWaistDepth * 0.67
        dpP0.x = side.x - 1 / 4
        dpP0.y = side.y
        AddArcBP(side, dpP0, sideBack)
        AddArcBP(armBust, FSideWaist, side)
        AddArcBP(armBustBack, BSideWaist, sideBack)

        dpP0.x = SideCfHem.x
        dpP0.y = SideCfHem.y - 1
        dpP1.x = dpP0.x
        dpP1.y = SideHipHem.y + 1  ' extend below the hipline by 1
        DrawGrainline(dpP0, dpP1)

        dpP0.x = SideCfHem.x
        dpP0.y = -1
        gsPieceName = "Side Panel"
        DrawText(dpP0, 105)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawMarkings(BackWaist14, BackWaist)
        ' Side back panel: the top runs straight from BackBustCenter to BBust, lowered 1/2; the
        ' hem is raised 0.67 and 0.33 of CbWaistDepth at its two ends; the sides are arcs through
        ' BackWaist and BackWaist14.
        BBust.y = BBust.y - 1 / 2

        AddLineBP(BackBustCenter, BBust)

        BackHip.y = BackHip.y + udtSetting.CbWaistDepth * 0.67
        BackHip14.y = BackHip14.y + udtSetting.CbWaistDepth * 0.33

        AddLineBP(BackHip14, BackHip)
        AddArcBP(BBust, BackWaist, BackHip)
        AddArcBP(BackBustCenter, BackWaist14, BackHip14)

        dpP0.x = CbWaist.x
        dpP0.y = BackBustCenter.y - 1
        dpP1.x = dpP0.x
        dpP1.y = BackHip14.y + 1  ' extend below the hipline by 1
        DrawGrainline(dpP0, dpP1)

        dpP0.x = BackWaist14.x + 1 / 4
        dpP0.y = -1
        gsPieceName = "Side Back"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        ' BraClosure 1 marks the CB and adds a strip 1 wide to its left. Other values draw a plain
        ' CB edge.
        Select Case udtStyle.BraClosure
            Case 1
                DrawMarkings(CbNeckPt, CbHem)
                dpP0.x = CbNeckPt.x - 1
                dpP0.y = CbNeckPt.y

                AddLineBP(CbNeckPt, dpP0)
                dpP0.x = CbNeckPt.x - 1
                dpP0.y = CbNeckPt.y
                dpP1.x = CbHem.x - 1
                dpP1.y = CbHem.y
                AddLineBP(dpP0, dpP1)
                dpP1.x = CbHem.x - 1
                dpP1.y = CbHem.y
                AddLineBP(CbHem, dpP1)

            Case Else
                AddLineBP(CbNeckPt, CbHem)
        End Select

        dpP0.x = -gdBodyWidth
        dpP0.y = 0
        DrawMarkings(dpP0, midWaistBack)
        ' The back panel's top is an arc from CbNeckPt to midBustBack, guided 1/4 right of CB. The
        ' hem runs from CbHem to midHipBack, raised 0.33 of CbWaistDepth, and the side is an arc
        ' through midWaistBack.
        dpP0.x = CbNeckPt.x + 1 / 4
        dpP0.y = CbNeckPt.y
        AddArcBP(CbNeckPt, dpP0, midBustBack)
        midHipBack.y = midHipBack.y + udtSetting.CbWaistDepth * 0.33
        AddLineBP(CbHem, midHipBack)
        AddArcBP(midBustBack, midWaistBack, midHipBack)


        dpP0.x = CbNeckPt.x + 1
        dpP0.y = -1
        gsPieceName = "Back"
        DrawText(dpP0, 107)

        ' Seam allowances for all six layers are added after every outline is complete and before
        ' any layer is moved.
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' Offsets per layer, all to the left: front 3, side front 5, side panel 9, side back 11
        ' and back 15. The center front stays on x = 0.
        dpP0.x = -3
        dpP0.y = 0
        SeparatePieces(100, dpP0)
        dpP0.x = -5
        dpP0.y = 0
        SeparatePieces(102, dpP0)
        dpP0.x = -9
        dpP0.y = 0
        SeparatePieces(105, dpP0)
        dpP0.x = -11
        dpP0.y = 0
        SeparatePieces(104, dpP0)
        dpP0.x = -15
        dpP0.y = 0
        SeparatePieces(107, dpP0)

    End Sub
    ''' <summary>
    ''' Straight-line draft of the panel outlines from the dart points, neck heights and measures,
    ''' with no curves, labels or seam allowances. It draws on layers 101, 100, 105 and 107.
    ''' </summary>
    Friend Sub PanelCorsetFrontHunnisett()

        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        Depth = udtMeas.Cf / 3 * 2

        CfNeckPt.x = 0
        ' The CF top and FArmDepth sit 1/2 below the front dart point. CbNeckPt is 2 above
        ' FArmDepth, and BArmDepth is level with FArmDepth.
        CfNeckPt.y = FUDartPoint.y - 1 / 2
        CfHem.x = 0
        CfHem.y = -(udtSetting.FinLength + udtSetting.CfWaistDepth)

        FArmDepth.x = -FChest
        FArmDepth.y = FUDartPoint.y - 1 / 2
        FSideWaist.x = -FWaist
        FSideWaist.y = 0

        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = FArmDepth.y + 2
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = FArmDepth.y
        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = 0
        CbHem.x = -gdBodyWidth
        CbHem.y = -(udtSetting.FinLength + udtSetting.CbWaistDepth)

        ' The front shoulder point is 2 above the front dart point; the back shoulder point sits
        ' at the back dart's x, level with the CB top.
        FShoulderPt.x = FUDartPoint.x
        FShoulderPt.y = FUDartPoint.y + 2
        BShoulderPt.x = BUDartPoint.x
        BShoulderPt.y = CbNeckPt.y

        FSideHem.x = -FHip
        FSideHem.y = -udtSetting.FinLength
        BSideHem.x = -(gdBodyWidth - BHip)
        BSideHem.y = -udtSetting.FinLength

        ' Both front hem corners are the same point, 2 left of CF at hem depth, and FCenterWaist
        ' is on the waistline above it, so the CF panel is 2 wide at the bottom.
        FWaistRightDt.x = -2
        FWaistRightDt.y = CfHem.y
        FWaistLeftDt.x = -2
        FWaistLeftDt.y = CfHem.y
        FCenterWaist.x = FWaistRightDt.x
        FCenterWaist.y = 0

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        AddPointBP(FUDartPoint)
        AddLineBP(CfNeckPt, CfHem)
        AddLineBP(CfNeckPt, FShoulderPt)

        AddLineBP(FWaistRightDt, FCenterWaist)
        AddLineBP(CfHem, FWaistRightDt)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        AddLineBP(FShoulderPt, FArmDepth)
        AddLineBP(FArmDepth, FSideWaist)
        AddLineBP(FSideWaist, FSideHem)
        AddLineBP(FWaistLeftDt, FSideHem)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(BArmDepth, BSideWaist)

        AddLineBP(BSideWaist, BSideHem)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        AddLineBP(CbNeckPt, CbHem)
        AddLineBP(CbNeckPt, BShoulderPt)


        ' Offsets of 2, 4, 6 and 8 to the left for layers 100, 105, 104 and 107; layer 101 stays
        ' in place.
        dpP0.x = -2
        dpP0.y = 0
        SeparatePieces(100, dpP0)

        dpP0.x = -4
        dpP0.y = 0
        SeparatePieces(105, dpP0)
        dpP0.x = -6
        dpP0.y = 0
        SeparatePieces(104, dpP0)
        dpP0.x = -8
        dpP0.y = 0
        SeparatePieces(107, dpP0)

    End Sub
    ''' <summary>
    ''' Front (101), side front (100) and busk pocket (102) of a strapped corset. The front's seam
    ''' below the waist is measured so the side front seam can be laid to the same length.
    ''' </summary>
    Friend Sub EighteenCorsetFront()

        BustCupAdjustment(BustAdj)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        ' This is a corset the stays on the body via staps and is fastened with lacing at the center back.  The neckline can be oval, straight or scopped
        ' This stay piece has no armhole bust dart.  The full length tab at the center front is closed with lacing.  The back is often laced also to save time.
        '   The waist is either on the body or near the body's waist and above the hips.  The front and side front piece are cut in one piece.

        CfNeckPt.x = 0
        CfNeckPt.y = udtSetting.CfLength
        CfHem.x = 0
        CfHem.y = -udtSetting.CfWaistDepth  'hem dropp at cf
        FArmDepth.x = -FChest
        FArmDepth.y = CfNeckPt.y - 2         ' front armscye depth point
        FSideWaist.x = -FWaist
        FSideWaist.y = 0
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)

        ' FUDartPoint sits at half the chest width and 3/4 above the neck height, and FSideWaist
        ' (FWaist - 2)/4 further left: FChest 10 and FWaist 14 give -5 and -8. FSideWaist moves
        ' after the Locate above, so FArmDepth was set from the seed at -FWaist.
        FUDartPoint.x = -(FChest * 0.5)
        FUDartPoint.y = CfNeckPt.y + 3 / 4
        FSideWaist.x = FUDartPoint.x - (FWaist - 2) / 4
        FWaistLeftDt.x = FUDartPoint.x
        FWaistLeftDt.y = 0
        FWaistRightDt.x = -2
        FWaistRightDt.y = 0

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        DrawCF(CfNeckPt, CfHem)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
        If udtSetting.SeamAll > 0 Then
            dpP1.x = CfNeckPt.x
            dpP1.y = CfNeckPt.y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.x = CfHem.x
            dpP1.y = CfHem.y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If
        'added dart on the rights side of the waist of the front
        dpP0.x = CfNeckPt.x - 1 / 4
        dpP0.y = CfNeckPt.y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)
        AddLineBP(FWaistRightDt, FUDartPoint)
        ' P0 continues the seam past FWaistRightDt: Locate gets -(3/4) of CfWaistDepth along
        ' FWaistRightDt to FUDartPoint, then P0 shifts 1/2 left and is circle-marked. LegLength
        ' adds the seam above and below the waist for use on the side front.
        Locate(FWaistRightDt, FUDartPoint, (-3 / 4) * udtSetting.CfWaistDepth, P0)
        P0.x = P0.x - 1 / 2
        AddLineBP(FWaistRightDt, P0)
        CircleMarking(P0)
        LegLength = modCalculations.LINELENGTH(FUDartPoint, FWaistRightDt) + modCalculations.LINELENGTH(FWaistRightDt, P0)
        dpP0.x = CfHem.x - 1 / 4
        dpP0.y = CfHem.y
        AddArcBP(CfHem, dpP0, P0)
        dpP0.x = -3
        dpP0.y = FArmDepth.y - 1
        gsPieceName = "Front"
        DrawText(dpP0, 101)
        ' now add the side front piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The armhole is two arcs. P0 is the midpoint of FUDartPoint and FArmDepth, lifted to
        ' FUDartPoint's height; P1 is midway from there to FArmDepth; and P2, from LocatePtArc
        ' with -1/4, guides the lower arc.
        LocateMid(FUDartPoint, FArmDepth, P0)


        P0.y = FUDartPoint.y
        LocateMid(P0, FArmDepth, P1)
        LocatePtArc(P1, P0, FUDartPoint, -1 / 4, P2)
        AddArcBP(FUDartPoint, P0, P1)
        AddArcBP(FArmDepth, P2, P1)
        AddLineBP(FArmDepth, FSideWaist)
        ' The filled circle at the side waist matches the one EighteenCorsetBack puts at its
        ' BSideWaist.
        FilledCircleMarking(FSideWaist)
        ' create a text that is the side front length
        gdFSideseamLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
        ' The side front's seam from FUDartPoint toward FWaistLeftDt is laid LegLength long, the
        ' front's seam length, and gets the same circle at its end. The hem is an arc from there
        ' to 1 left of FSideWaist and 1/2 above P0, then a line up to FSideWaist.
        Locate(FUDartPoint, FWaistLeftDt, LegLength, P0)
        AddLineBP(P0, FUDartPoint)
        CircleMarking(P0)
        dpP0.x = P0.x - 1 / 4
        dpP0.y = P0.y
        dpP1.x = FSideWaist.x - 1
        dpP1.y = P0.y + 1 / 2
        AddLineBP(FSideWaist, dpP1)
        AddArcBP(P0, dpP0, dpP1)


        'draw grainline arrow and text
        dpP0.x = FArmDepth.x + 3
        dpP0.y = FArmDepth.y - 2
        dpP1.x = dpP0.x
        dpP1.y = FSideWaist.y + 2  'add from C.F. hem point
        DrawGrainline(dpP0, dpP1)
        dpP0.x = FArmDepth.x + 1.5
        dpP0.y = FArmDepth.y - 1
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)
        ' add the busk pocket piece
        '
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' Busk pocket on layer 102: the same CF fold line and hem arc as the front, a top edge
        ' only to half of FUDartPoint.x, and a straight side from the recomputed P0 up to that top
        ' corner.
        DrawCF(CfNeckPt, CfHem)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
        If udtSetting.SeamAll > 0 Then
            dpP1.x = CfNeckPt.x
            dpP1.y = CfNeckPt.y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.x = CfHem.x
            dpP1.y = CfHem.y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If
        dpP0.x = FUDartPoint.x / 2
        dpP0.y = CfNeckPt.y

        AddLineBP(CfNeckPt, dpP0)
        Locate(FWaistRightDt, FUDartPoint, (-3 / 4) * udtSetting.CfWaistDepth, P0)
        P0.x = P0.x - 1 / 2
        AddLineBP(P0, dpP0)
        dpP0.x = CfHem.x - 1 / 4
        dpP0.y = CfHem.y
        AddArcBP(CfHem, dpP0, P0)
        dpP0.x = -2
        dpP0.y = FArmDepth.y - 1
        gsPieceName = "Busk Pocket"
        DrawText(dpP0, 102)
        ' Seam allowances for all three layers come first; then the side front moves 4 left and
        ' the busk pocket 6 right, while the front stays on CF.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        dpP0.x = -4
        dpP0.y = 0
        SeparatePieces(100, dpP0)

        dpP0.x = 6
        dpP0.y = 0
        SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Back (104), side back (105), side (106) and strap (107). The side back and the side each end
    ''' in three waist tabs, and the side's waist width is copied from the side back.
    ''' </summary>
    Friend Sub EighteenCorsetBack()
        Dim X As Integer = 0
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = udtSetting.CfLength
        CbHem.x = CbNeckPt.x
        CbHem.y = 0
        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = -1
        dpP0.x = CbHem.x + 0.25
        dpP0.y = CbHem.y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)
        LocatePtArc(BSideWaist, dpP0, CbHem, 0.25, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 0.25, -gdRAngle, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        dpP0.x = CbNeckPt.x  'used for the angle of the armseat line
        dpP0.y = BArmDepth.y
        LegLength = LINELENGTH(dpP0, BArmDepth)
        Dim dpPt As Point2d = New Point2d
        ' Here the strap point sits a third of the way across, not halfway as in the other backs.
        dpPt.X = CbNeckPt.x + (LegLength / 3)  'center back
        dpPt.Y = CbNeckPt.y + 1
        Dim dpPm As Point2d = New Point2d
        dpPm.X = dpPt.X + 2
        dpPm.Y = dpPt.Y - 0.5
        Locate(dpPt, dpPm, 2, dpPm)
        'added the side back with the back centers of center panel and side backs
        Dim BSideWaistLeft As Double, cdd As Double
        ' cdd is three quarters of FWaist - 2 (9 for FWaist 14), and BSideWaistLeft = BWaist + cdd
        ' is the distance later used to re-find BSideWaist from CbHem. BWaistLeftDt sits 2 right
        ' of CB on the waist.
        cdd = (FWaist - 2) * (3 / 4)  'this results in a 1 3/8 within 3/16
        BSideWaistLeft = BWaist + cdd
        BWaistLeftDt.x = CbHem.x + 2
        BWaistLeftDt.y = 0

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.x = CbNeckPt.x + X

        CbHem.x = CbHem.x + X

        AddLineBP(CbNeckPt, CbHem)

        dpP0.x = CbNeckPt.x + 1
        dpP0.y = CbNeckPt.y - 1
        dpP1.x = dpP0.x
        dpP1.y = CbHem.y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.x = CbNeckPt.x + 0.25
        dpP0.y = CbNeckPt.y
        AddArcBP(CbNeckPt, dpP0, dpPt)
        ' marking for center front panel and side backs
        dpP0.x = CbHem.x
        ' Below the waist the CB drops by CbWaistDepth. An arc then runs to a point 1 right of
        ' BWaistLeftDt and 1/2 higher, and a line joins that point back to BWaistLeftDt.
        dpP0.y = CbHem.y - udtSetting.CbWaistDepth
        AddLineBP(CbHem, dpP0)
        dpP1.x = CbHem.x + 1 / 4
        dpP1.y = CbHem.y - udtSetting.CbWaistDepth
        dpP2.x = BWaistLeftDt.x + 1
        dpP2.y = dpP1.y + 1 / 2
        AddArcBP(dpP0, dpP1, dpP2)

        ' The seam from dpPm to BWaistLeftDt gets a rectangle marking, repeated on the matching
        ' edge of the side back.
        AddLineBP(dpPm, BWaistLeftDt)

        AddLineBP(BWaistLeftDt, dpP2)
        RectangleMarking(BWaistLeftDt)
        AddLineBP(dpPt, dpPm)

        CircleMarking(dpPt)
        RectangleMarking(dpPm)

        dpP0.x = CbNeckPt.x + 1
        dpP0.y = CbNeckPt.y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'I will make the Center Panel the same height as the center back.  After doing the side backs, this wil need to be cut to size
        '
        ' add the side token on the 18th century corset.  (side back)
        '
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' LArmMid is a guide built off BArmDepth as in the strapped backs. P0 is the midpoint of
        ' the armhole curve, and the side back's top is an arc from dpPm to P0.
        Locate(BArmDepth, BSideWaist, 0.25, LArmMid) 'Locate and draw armscye curve using two existing radii
        LinePt(BArmDepth, LArmMid, 0.25, -gdRAngle, LArmMid)
        LocateMidArc(dpPm, LArmMid, BArmDepth, P0)
        dpP0.x = P0.x - 0.25
        dpP0.y = P0.y + 1 / 8
        AddArcBP(dpPm, dpP0, P0)

        dpP0.x = BWaistLeftDt.x + 1 / 4
        dpP0.y = BWaistLeftDt.y
        ' BSideWaist is re-found from CbHem through BWaistLeftDt with distance BSideWaistLeft, and
        ' BWaistRightDt is the midpoint of the arc from BWaistLeftDt to it. At the waist, the side
        ' back spans BWaistLeftDt to BWaistRightDt.
        LocatePtArc(CbHem, BWaistLeftDt, BSideWaist, BSideWaistLeft, BSideWaist)
        LocateMidArc(BWaistLeftDt, dpP0, BSideWaist, BWaistRightDt)

        AddLineBP(BWaistLeftDt, dpPm)
        RectangleMarking(BWaistLeftDt)
        AddLineBP(BWaistRightDt, P0)
        FilledRectangleMarking(BWaistRightDt)
        ' LegHold keeps the side back's waist width so the side piece can be given the same width
        ' later.
        LegLength = LINELENGTH(BWaistLeftDt, BWaistRightDt)
        Dim LegHold As Double = LegLength
        ' Left tab: P1 is 3/4 of CbWaistDepth from BWaistLeftDt along the seam line, nudged 1/4
        ' right, and P3 is a third of the waist width in. P2 is placed from P1 and turned by
        ' -gdRAngle. The tab runs BWaistLeftDt to P1, arcs from P2 to P1, and returns from P2 to
        ' P3.
        Locate(BWaistLeftDt, dpPm, -(3 / 4) * udtSetting.CbWaistDepth, P1)
        P1.x = P1.x + 1 / 4
        Locate(BWaistLeftDt, BWaistRightDt, LegLength * 0.33, P3)
        Locate(P1, BWaistLeftDt, LegLength * 0.33, P2)
        LinePt(P1, P2, LegLength * 0.33, -gdRAngle, P2)
        AddLineBP(BWaistLeftDt, P1)
        AddLineBP(P3, P2)
        LocateMid(P1, P2, P7)

        dpP0.x = P7.x
        dpP0.y = P7.y - 1 / 2
        AddArcBP(P2, dpP0, P1)

        ' The right tab mirrors the left from BWaistRightDt, using P4, P5 and P6 and +gdRAngle.
        Locate(BWaistRightDt, P0, -(3 / 4) * udtSetting.CbWaistDepth, P4)
        P4.x = P4.x + 1 / 4
        Locate(BWaistRightDt, BWaistLeftDt, LegLength * 0.33, P6)
        Locate(P4, BWaistRightDt, LegLength * 0.33, P5)
        LinePt(P4, P5, LegLength * 0.33, gdRAngle, P5)
        AddLineBP(BWaistRightDt, P4)
        AddLineBP(P5, P6)
        LocateMid(P4, P5, P7)
        dpP0.x = P7.x
        dpP0.y = P7.y - 1 / 2
        AddArcBP(P4, dpP0, P5)


        ' Center tab: P2 and P5 are re-placed half of the old P1-P2 distance to either side of
        ' their midpoint P7, so it is as wide at the bottom as a side tab. It shares P3 and P6 on
        ' the waist with its neighbours, so the slits between tabs run up to the waist.
        LocateMid(P2, P5, P7)
        LegLength = LINELENGTH(P1, P2) 'distance between earlier points P1 and P2
        Locate(P7, P2, LegLength / 2, P2)
        Locate(P7, P5, LegLength / 2, P5)

        AddLineBP(P3, P2)
        AddLineBP(P6, P5)
        dpP0.x = P7.x
        dpP0.y = P7.y - 1 / 2
        AddArcBP(P2, dpP0, P5)

        dpP0.x = BWaistRightDt.x - 1
        dpP0.y = CbNeckPt.y - 1
        dpP1.x = dpP0.x
        dpP1.y = CbHem.y + 1  ' add from C.F. hem point
        DrawGrainline(dpP0, dpP1)
        dpP0.x = BWaistRightDt.x - 2
        dpP0.y = CbNeckPt.y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)

        ' add the side back with the two parts little dart.
        AddArcBP(BArmDepth, LArmMid, P0) 'I add the LArm Mid exactly
        ' Side piece (106): an armhole arc from BArmDepth through LArmMid to P0 and a side seam
        ' from BArmDepth laid gdFSideseamLength long. BWaistRightDt is re-placed LegHold from the
        ' new BSideWaist, so this piece's waist equals the side back's.
        dpP0.x = BWaistLeftDt.x + 1 / 4
        dpP0.y = BWaistLeftDt.y
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        Locate(BSideWaist, BWaistRightDt, LegHold, BWaistRightDt)
        AddLineBP(BArmDepth, BSideWaist)
        ' The filled circle at the side waist matches the side front's; the filled rectangle at
        ' BWaistRightDt matches the side back's.
        FilledCircleMarking(BSideWaist)
        AddLineBP(BWaistRightDt, P0)
        FilledRectangleMarking(BWaistRightDt)
        LegLength = LINELENGTH(BSideWaist, BWaistRightDt)
        ' The tabs are built the same way, but the outer legs go to points 1 left of and 3/4
        ' CbWaistDepth below each waist end. The tabs are spaced at 0.33 and 0.3 of the waist
        ' width, and P2 and P4 are moved 1/4 toward P3 and BWaistRightDt.
        P1.x = BSideWaist.x - 1
        P1.y = BSideWaist.y - (3 / 4) * udtSetting.CbWaistDepth
        P4.x = BWaistRightDt.x - 1
        P4.y = BWaistRightDt.y - (3 / 4) * udtSetting.CbWaistDepth
        Locate(BSideWaist, BWaistRightDt, LegLength * 0.33, P3)
        Locate(P1, P4, LegLength * 0.3, P2)

        AddLineBP(BSideWaist, P1)
        Locate(P2, P3, 1 / 4, P2)
        AddLineBP(P3, P2)
        LocateMid(P1, P2, P7)


        dpP0.x = P7.x
        dpP0.y = P7.y - 1 / 2
        AddArcBP(P2, dpP0, P1)

        Locate(BWaistRightDt, BSideWaist, LegLength * 0.33, P6)
        Locate(P4, P1, LegLength * 0.3, P5)
        Locate(P4, BWaistRightDt, 1 / 4, P4)
        AddLineBP(BWaistRightDt, P4)
        AddLineBP(P5, P6)
        LocateMid(P4, P5, P7)
        dpP0.x = P7.x
        dpP0.y = P7.y - 1 / 2
        AddArcBP(P4, dpP0, P5)

        LocateMid(P2, P5, P7)
        LegLength = LINELENGTH(P1, P2) 'distance between earlier points P1 and P2
        Locate(P7, P2, LegLength / 2, P2)
        Locate(P7, P5, LegLength / 2, P5)
        AddLineBP(P3, P2)
        AddLineBP(P6, P5)
        dpP0.x = P7.x
        dpP0.y = P7.y - 1 / 2
        AddArcBP(P2, dpP0, P5)

        dpP0.x = BWaistRightDt.x + 1
        dpP0.y = BArmDepth.y - 1
        dpP1.x = dpP0.x
        dpP1.y = CbHem.y + 1  ' add from C.F. hem point
        DrawGrainline(dpP0, dpP1)
        dpP0.x = BWaistRightDt.x + 1
        dpP0.y = BArmDepth.y - 2
        gsPieceName = "Side"
        DrawText(dpP0, 106)

        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        ' The strap is sized from StrapWidth and is 25 long. The left edge drops from 25 to 25 -
        ' StrapWidth - 1 before the arc to the bottom-left corner; StrapWidth 1 gives a bottom 2
        ' wide, a top 1 wide and an arc starting at y = 23.
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = -(udtSetting.StrapWidth + 1)
        dpP1.y = 0
        AddLineBP(dpP0, dpP1)

        CircleMarking(dpP1)
        RectangleMarking(dpP0)
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = 25
        AddLineBP(dpP0, dpP1)
        dpP0.x = -udtSetting.StrapWidth
        dpP0.y = 25
        dpP1.x = -udtSetting.StrapWidth
        dpP1.y = 25 - udtSetting.StrapWidth - 1

        AddLineBP(dpP0, dpP1)
        dpP0.x = -udtSetting.StrapWidth
        dpP0.y = 25 - udtSetting.StrapWidth - 1
        dpP1.x = -udtSetting.StrapWidth
        dpP1.y = 25 - udtSetting.StrapWidth - 1.25
        dpP2.x = -(udtSetting.StrapWidth + 1)
        dpP2.y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.x = 0
        dpP0.y = 25
        dpP1.x = -udtSetting.StrapWidth
        dpP1.y = 25
        AddLineBP(dpP0, dpP1)
        DrawTriangleMarking(dpP0)
        DrawTriangleMarking(dpP1)
        dpP0.X = -1 : dpP0.Y = 2
        gsPieceName = "Strap"
        DrawText(dpP0, 107)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)

        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
        ' The back, side back and side move 16, 12 and 8 to the left. The strap moves gdBodyWidth
        ' + 20 left and twice CbWaistDepth down.
        dpP0.x = -16
        dpP0.y = 0
        SeparatePieces(104, dpP0)

        dpP0.x = -12
        dpP0.y = 0
        SeparatePieces(105, dpP0)

        dpP0.x = -8
        dpP0.y = 0
        SeparatePieces(106, dpP0)

        dpP0.x = -(gdBodyWidth + 20)
        dpP0.y = -udtSetting.CbWaistDepth * 2
        SeparatePieces(107, dpP0)

    End Sub
    ''' <summary>
    ''' Front (100) and side front (102) split at a waist dart, with the armhole points re-placed
    ''' from FUDartPoint at the side dart angle.
    ''' </summary>
    Friend Sub SeventeenCorset2Front()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            FrontFinLength = 0
            BackFinLength = 0

            Depth = udtMeas.Cb / 2
            ' The side bust dart helper fills FSideWaist and FArmDepth among its outputs;
            ' FArmDepth.y and FSideWaist.x are then replaced.
            CalcCorsetSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.y = Depth - udtSetting.Armdrop
            ' The hip-waist difference goes to the dart and the side: FWDart = (FHip - FWaist)/2,
            ' and the side waist sits at FWaist + FWDart. FHip 18 and FWaist 14 give FWDart 2,
            ' FSideWaist.x = -16, and dart legs 1 to either side of FUDartPoint.
            FWDart = (FHip - FWaist) / 2
            FSideWaist.x = -(FWaist + FWDart)

            CfWaistPt.y = 0
            CfWaistPt.y = -udtSetting.CfWaistDepth
            WaistRightDart.X = FUDartPoint.x + FWDart / 2
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.X = FUDartPoint.x - FWDart / 2
            WaistLeftDart.Y = FrontFinLength

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            Dim FAdj As Double, Faux As Double
            ' CInt rounds the hem level to a whole number before it is passed, rounding halves to
            ' even, so -1.5 becomes -2. NeckPt and ShoulderPt come back through the arguments.
            CorsetOffShoulderFrontNeckline(BustAdj, NeckPt, ShoulderPt, CInt(FrontFinLength - udtSetting.CfWaistDepth))

            ' ArmscyeTop.x is half the front width plus ease, less 1/4, plus FChestWidth. Its
            ' height is halfway between Depth and Cf plus FChestLevel less Armdrop; Cf 16 and
            ' Depth 8 give 12 before those settings.
            FAdj = udtMeas.FWidth / 2 + gdDesignEase
            Faux = FAdj - 1 / 4 + udtSetting.FChestWidth
            ArmscyeTop.x = -Faux  'used for scalloped armhole
            ArmscyeTop.y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop
            Locate(ShoulderPt, ArmscyeTop, 1 / 4, UArmMid)
            UArmMid.y = UArmMid.y - 1 / 20
            LArmMid.x = ArmscyeTop.x
            LArmMid.y = ArmscyeTop.y - 1 / 4

            gdFShLth = modCalculations.LINELENGTH(NeckPt, ShoulderPt)
            LegLength = modCalculations.LINELENGTH(NeckPt, ShoulderPt)  '
            ' ShoulderRight is placed half the shoulder length plus ShoulderDartPos from NeckPt.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' ArmscyeBottom, LArmMid and FArmDepth are each re-placed by LinePt from FUDartPoint,
            ' at their own distance from it and at SideDartAngle.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' The right dart leg ends on the waistline and the left leg 1 below it, so the side
            ' front's hem starts lower than the front's.
            WaistRightDart.y = 0
            WaistLeftDart.y = -1

            ' Front outline: a shoulder arc from NeckPt guided by a point 1/4 from ShoulderPt, an
            ' armhole arc from ShoulderPt to FUDartPoint, the dart leg down to WaistRightDart, and
            ' a hem arc to CfWaistPt.
            Locate(ShoulderPt, gdpFShldPt, 1 / 4, P2)
            P2.y = P2.y + 1 / 20  'shoulder point to lengthen the shoulder by 1/20 if it to close to the C.N. Point
            AddArcBP(NeckPt, P2, ShoulderPt)
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            AddArcBP(ShoulderPt, P0, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)

            dpP0.x = WaistRightDart.x
            dpP0.y = WaistRightDart.y - 1 / 4
            AddArcBP(WaistRightDart, dpP0, CfWaistPt)

            ' add shape for the back corset front shaping
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            FSideWaist.y = FrontFinLength
            ' Side front: the lower armhole arc from ArmscyeBottom through LArmMid to FArmDepth,
            ' whose length goes into gdFArmBot. The top then curves from ArmscyeBottom around
            ' FUDartPoint to the left dart leg, through points 2 and 1.75 along its lines.
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = modCalculations.LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            ' at the Side waist I put the dart depth at the side of the body

            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
            dpP0.x = FSideWaist.x + 1 / 4
            dpP0.y = FSideWaist.y + 1 / 20
            AddArcBP(WaistLeftDart, dpP0, FSideWaist)

            'draw grainline arrow and text
            dpP0.x = FArmDepth.x + 3
            dpP0.y = FArmDepth.y - 1
            dpP1.x = dpP0.x
            dpP1.y = FSideWaist.y + 1  'add from C.F. hem point
            DrawGrainline(dpP0, dpP1)
            dpP0.x = -3
            dpP0.y = FArmDepth.y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' add the side panelled front
            dpP0.x = FArmDepth.x + 1
            dpP0.y = FArmDepth.y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' Only the side front moves, 3 to the left.
            dpP0.x = -3
            dpP0.y = 0
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back (104) and combined side front/back (105) for SeventeenCorset2Front, with an
    ''' off-shoulder back neckline.
    ''' </summary>
    Friend Sub SeventeenCorset2Back()


        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BackFinLength = 0

        Depth = udtMeas.Cb / 2

        ' This local BWDart hides the module-level field of the same name, which this routine
        ' leaves unchanged.
        Dim BWDart As Double
        Dim RightDart As Point2d, LeftDart As Point2d

        ' BWDart is half of BHip - BWaist and is added to BWaist for the side. BHip 9 and BWaist 7
        ' give BWDart 1, a side waist 8 in from CB, and dart legs 1/2 to either side of
        ' BUDartPoint.x.
        BWDart = (BHip - BWaist) / 2   'from the 1/2 Hip minus waist
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth


        BSideWaist.x = -(gdBodyWidth - (BWaist + BWDart))

        BSideWaist.y = 0
        LeftDart.x = BUDartPoint.x - BWDart / 2
        LeftDart.y = 0
        RightDart.x = BUDartPoint.x + BWDart / 2
        RightDart.y = 0


        ' create project for back shoulder darts and the final half shoulder line
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        CalcBackShoulderDarts()
        CorsetOffShoulderBackNeckline(NeckPt, ShoulderPt, BackFinLength)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' UArmMid and ArmscyeTop are offset from the shoulder global by fixed amounts (4 and 5.5
        ' down), adjusted by BChestLevel and Armdrop; ArmscyeTop is 1/100 left of UArmMid.
        UArmMid.x = gdpBShldPt.x - 1 / 2 + udtSetting.BChestWidth
        UArmMid.y = gdpBShldPt.y - 4 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.x = UArmMid.x - 1 / 100  'straight armhole because I draw from shoulder to waist

        ArmscyeTop.y = gdpBShldPt.y - 5.5 + udtSetting.BChestLevel - udtSetting.Armdrop
        AddLineBP(ShoulderPt, NeckPt)

        ' The back armhole is an arc from ShoulderPt to BUDartPoint, guided by a point LocatePtArc
        ' finds 1/4 from ArmscyeTop. The back piece then follows the left dart leg down and the
        ' waistline back to CB.
        dpP1.x = ArmscyeTop.x - 1 / 4
        dpP1.y = ArmscyeTop.y - 1 / 10
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, 1 / 4, dpP1)
        AddArcBP(ShoulderPt, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, LeftDart)
        dpP0.x = -gdBodyWidth
        dpP0.y = LeftDart.y
        AddLineBP(LeftDart, dpP0)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' CalcBackArmDepth gets the front's side seam length and BSideWaist and writes BArmDepth,
        ' so the side panel's side seam follows the front.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        dpP1.x = UArmMid.x
        dpP1.y = UArmMid.y - 1
        AddLineBP(dpP1, ArmscyeTop)
        ' gdBArmLine and gdBArmBot record the straight and curved armhole parts. gdBArmLength adds
        ' gdBArmBot to gdBArmTop, which this routine does not set, so it holds the last stored
        ' value.
        gdBArmLine = LINELENGTH(dpP1, ArmscyeTop)

        LArmMid.x = ArmscyeTop.x
        LArmMid.y = ArmscyeTop.y - 1 / 4
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = modCalculations.LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        ' Side panel: the right dart leg from BUDartPoint, a short arc from 1 below UArmMid to
        ' BUDartPoint, then the waistline to BSideWaist and the side seam up to BArmDepth.
        AddLineBP(BUDartPoint, RightDart)
        dpP0.x = UArmMid.x
        dpP0.y = UArmMid.y - 1
        dpP1.x = UArmMid.x - 1 / 4
        dpP1.y = UArmMid.y - 11 / 10
        AddArcBP(dpP0, dpP1, BUDartPoint)

        AddLineBP(RightDart, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.x = BArmDepth.x - 2
        dpP0.y = BArmDepth.y - 1 / 2

        dpP1.x = dpP0.x
        dpP1.y = BSideWaist.y + 1 / 2

        DrawGrainline(dpP0, dpP1)
        dpP0.x = -(gdBodyWidth - 1)
        dpP0.y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.x = BUDartPoint.x + 2
        dpP0.y = BUDartPoint.y + 1
        gsPieceName = "Side Front/Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        ' The side panel moves 6 left and the back 12 left, and the two offsets are stored in
        ' gdSideBackXOffset and gdBackXOffset.
        dpP0.x = -6
        dpP0.y = 0
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.x
        dpP0.x = dpP0.x - 6
        dpP0.y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.x

    End Sub

    ''' <summary>
    ''' Bra-topped corset front in five pieces: upper bra (131), lower right bra (103), corset front
    ''' (100), lower left bra (101) and corset side front (102), followed by CorsetStraightBack.
    ''' Most points are built around FUDartPoint and re-placed from it with CalcAngle results.
    ''' </summary>
    Friend Sub BraTopCorsetFront()
        Dim SideArmDepth As Point2d
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' The corset hem is HipDepth/2 + 3 below the waist, and the dart bottom is 2 above it;
            ' HipDepth 8 gives -7 and -5.
            FrontFinLength = -(udtSetting.HipDepth / 2 + 3)
            FLDartPoint.Y = FrontFinLength + 2

            Depth = udtMeas.Cf / 3 * 2
            ' FWDart is the hip width less 1.5 less the waist: FHip 18 and FWaist 14 give 2.5,
            ' with legs 1.25 to either side of FUDartPoint.
            FWDart = FHip - 1.5 - FWaist
            'calculate sidebustdart
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, SideArmDepth, SideDartCenter, SideDartPt)
            ' SideDartAngle is measured at FUDartPoint between SideTop and SideBottom.
            ' FSideWaist.y is reset to the waist, and FSideHip sits at the full hip, HipDepth/2
            ' down.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FSideWaist.y = 0
            FSideHip.x = -FHip
            FSideHip.y = -udtSetting.HipDepth / 2

            ' ShoulderRight starts at the middle of the neck-shoulder line. FindInt then moves it
            ' to where the line from there to FUDartPoint meets the level line BraHeight above
            ' FUDartPoint.
            LocateMid(gdpFNeckPt, gdpFShldPt, ShoulderRight)
            dpP0.x = 0
            dpP0.y = FUDartPoint.y + udtSetting.BraHeight
            dpP1.x = -1
            dpP1.y = FUDartPoint.y + udtSetting.BraHeight
            FindInt(ShoulderRight, FUDartPoint, dpP0, dpP1, ShoulderRight)
            ' ShoulderLeft is placed at ShoulderRight's distance from FUDartPoint and twice
            ' SideDartAngle. SideArmDepth is raised by twice BustAdj, re-placed at SideDartAngle,
            ' and moved 3/8 right.
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, (SideDartAngle * 2), ShoulderLeft)
            SideArmDepth.y = SideArmDepth.y + BustAdj * 2
            LegLength = LINELENGTH(FUDartPoint, SideArmDepth)
            LinePt(FUDartPoint, SideArmDepth, LegLength, SideDartAngle, SideArmDepth)
            SideArmDepth.x = SideArmDepth.x + 3 / 4 / 2
            ' SideDartAngle is replaced by the angle between ShoulderRight and ShoulderLeft at
            ' FUDartPoint; the upper bra's points later use its negative.
            SideDartAngle = CalcAngle(FUDartPoint, ShoulderRight, ShoulderLeft)
            WaistRightDart.X = FUDartPoint.x + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.x - FWDart / 2
            WaistLeftDart.Y = 0
            ' RCfBottom and LCfBottom are 3 + BustAdj down each dart leg, then pushed 1/4 further
            ' apart.
            Locate(FUDartPoint, WaistRightDart, 3 + BustAdj, RCfBottom)
            Locate(FUDartPoint, WaistLeftDart, 3 + BustAdj, LCfBottom)
            RCfBottom.x = RCfBottom.x + 0.25
            LCfBottom.x = LCfBottom.x - 0.25
            ' dAngle is the angle at FUDartPoint between two points 3/8 left of CF and 1/2 apart
            ' vertically; MidCf is the first of them re-placed at that angle. dAngle is then
            ' recomputed with the points 1 apart, for MidSide.
            dpP0.x = -3 / 8
            dpP0.y = FUDartPoint.y
            dpP1.x = -3 / 8
            dpP1.y = FUDartPoint.y - 1 / 2
            dAngle = CalcAngle(FUDartPoint, dpP0, dpP1)
            LegLength = LINELENGTH(FUDartPoint, dpP0)
            LinePt(FUDartPoint, dpP0, LegLength, dAngle, MidCf)
            dpP0.x = -3 / 8
            dpP0.y = FUDartPoint.y
            dpP1.x = -3 / 8
            dpP1.y = FUDartPoint.y - 1
            dAngle = CalcAngle(FUDartPoint, dpP0, dpP1)
            dpP0.x = SideArmDepth.x + 1 / 4
            dpP0.y = SideArmDepth.y + 1 / 20

            ' FArmDepth is found 1.5 from SideArmDepth toward ShoulderLeft, guided by a point just
            ' right of and above SideArmDepth.
            LocatePtArc(SideArmDepth, dpP0, ShoulderLeft, 1.5, FArmDepth)

            dpP0.x = LCfBottom.x - 1
            dpP0.y = LCfBottom.y
            ' FindInt puts FSideWaist where the side line from SideArmDepth meets the level line
            ' through LCfBottom. MidSide is where FArmDepth to FSideWaist meets the level line
            ' through FUDartPoint, and it is then turned by -dAngle.
            FindInt(SideArmDepth, FSideWaist, LCfBottom, dpP0, FSideWaist)
            'draw the line
            dpP0.x = FUDartPoint.x - 1
            dpP0.y = FUDartPoint.y
            FindInt(FArmDepth, FSideWaist, FUDartPoint, dpP0, MidSide)
            LegLength = LINELENGTH(FUDartPoint, MidSide)
            LinePt(FUDartPoint, MidSide, LegLength, -dAngle, MidSide)
            ' create the right and left center cf bottom and find the center arc area
            dpP0.x = -3 / 8
            dpP0.y = FUDartPoint.y
            dpP1.x = -3 / 8
            dpP1.y = RCfBottom.y
            ' RMidArc and LMidArc are arc guides, each placed 22/16 or 1 along a line and turned
            ' by DEG2RAD(45) or DEG2RAD(-45). FSideWaist first moves 1.5 toward LCfBottom.
            Locate(dpP1, dpP0, 22 / 16, P0)
            LinePt(dpP1, P0, 22 / 16, DEG2RAD(45), RMidArc)
            Locate(FSideWaist, LCfBottom, 1.5, FSideWaist)
            Locate(FSideWaist, FArmDepth, 1, P0)
            LinePt(FSideWaist, P0, 1, DEG2RAD(-45), LMidArc)
            ' Upper bra on layer 131: an arc from ShoulderRight to the CF top, the CF curve to
            ' MidCf, and the line to FUDartPoint. Its armhole side runs P0-P1 with an arc to
            ' ShoulderRight, where P0, P1 and P2 are FArmDepth, MidSide and a guide re-placed at
            ' -SideDartAngle.
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            CircleMarking(FUDartPoint)
            dpP1.x = -5 / 8
            dpP1.y = FUDartPoint.y + 1 + 1 / 4
            dpP2.x = -3 / 8
            dpP2.y = FUDartPoint.y + 1
            AddArcBP(ShoulderRight, dpP1, dpP2)

            AddLineBP(FUDartPoint, MidCf)
            CircleMarking(MidCf)
            dpP0.x = -3 / 8
            dpP0.y = FUDartPoint.y + 1
            dpP1.x = -0.34
            dpP1.y = FUDartPoint.y + 3 / 4
            AddArcBP(dpP0, dpP1, MidCf)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, -SideDartAngle, P0)
            LegLength = LINELENGTH(FUDartPoint, MidSide)
            LinePt(FUDartPoint, MidSide, LegLength, -SideDartAngle, P1)
            AddLineBP(P0, P1)
            CircleMarking(P1)
            dpP0.x = FArmDepth.x + 1 / 4
            dpP0.y = FArmDepth.y + 1 / 20
            LegLength = LINELENGTH(FUDartPoint, dpP0)

            LinePt(FUDartPoint, dpP0, LegLength, -SideDartAngle, P2)
            AddArcBP(P0, P2, ShoulderRight)
            AddLineBP(P1, FUDartPoint)
            dpP0.x = FUDartPoint.x
            dpP0.y = ShoulderRight.y - 1
            dpP1.x = FUDartPoint.x
            dpP1.y = MidCf.y + 1
            ' The grainline starts below ShoulderRight on the dart line, and its end point is
            ' re-placed at DEG2RAD(-45).
            LegLength = LINELENGTH(dpP0, dpP1)
            LinePt(dpP0, dpP1, LegLength, DEG2RAD(-45), dpP1)
            DrawGrainline(dpP0, dpP1)

            dpP0.x = FUDartPoint.x + 1
            dpP0.y = ShoulderRight.y - 2
            gsPieceName = "Upper Bra"
            DrawText(dpP0, 131)
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)
            ' Lower right bra (103): MidCf to FUDartPoint to RCfBottom, closed by the arc through
            ' RMidArc.
            AddLineBP(FUDartPoint, MidCf)
            CircleMarking(MidCf)
            AddLineBP(FUDartPoint, RCfBottom)
            AddArcBP(MidCf, RMidArc, RCfBottom)
            CircleMarking(FUDartPoint)
            CircleMarking(RCfBottom)
            dpP0.x = FUDartPoint.x + 1
            dpP0.y = FUDartPoint.y - 1 / 2
            dpP1.x = FUDartPoint.x + 1
            dpP1.y = RCfBottom.y + 1 / 4
            DrawGrainline(dpP0, dpP1)
            dpP0.x = FUDartPoint.x + 1 / 2
            dpP0.y = RCfBottom.y + 2
            gsPieceName = "Lower Right Bra"
            DrawText(dpP0, 103)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            'center front midline
            dpP0.x = 0
            ' Corset front (100): a CF fold line from SeamAll below the dart bottom to SeamAll
            ' above the bra top, a neck 3/8 wide, the bras' CF curve to RCfBottom, and the dart
            ' leg to FLDartPoint. The hem runs from CF at the dart bottom's height down to
            ' FrontFinLength at the dart.
            dpP0.y = FLDartPoint.y - udtSetting.SeamAll
            dpP1.x = 0
            dpP1.y = FUDartPoint.y + 1 + udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            dpP0.x = 0
            dpP0.y = FUDartPoint.y + 1
            dpP1.x = -3 / 8
            dpP1.y = FUDartPoint.y + 1
            AddLineBP(dpP0, dpP1)
            dpP0.x = -3 / 8
            dpP0.y = FUDartPoint.y + 1
            dpP1.x = -0.34
            dpP1.y = FUDartPoint.y + 3 / 4
            AddArcBP(dpP0, dpP1, MidCf)
            AddArcBP(MidCf, RMidArc, RCfBottom)
            AddLineBP(WaistRightDart, RCfBottom)
            CircleMarking(RCfBottom)
            CircleMarking(MidCf)
            ': placed lines to connect the front 
            AddLineBP(WaistRightDart, FLDartPoint)
            dpP0.x = FUDartPoint.x
            dpP0.y = FrontFinLength
            AddLineBP(dpP0, FLDartPoint)

            dpP0.x = 0
            dpP0.y = FLDartPoint.y
            dpP1.x = FLDartPoint.x
            dpP1.y = FrontFinLength
            AddLineBP(dpP0, dpP1)
            dpP0.x = FUDartPoint.x + 1
            dpP0.y = 3
            gsPieceName = "Corset Front"
            DrawStyleText(dpP0, 100)
            dpP0.x = -1 / 8
            dpP0.y = 1
            DrawCFText(dpP0)
            dpP0.x = -1 / 8
            dpP0.y = 4
            DrawFoldlineText(dpP0)
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            ' draw side front markings for the underbra
            CircleMarking(FUDartPoint)
            ' Lower left bra (101): FUDartPoint to LCfBottom and to MidSide, closed by the arc
            ' through LMidArc, which is first raised 1/10.
            AddLineBP(FUDartPoint, LCfBottom)
            AddLineBP(FUDartPoint, MidSide)
            CircleMarking(MidSide)
            LMidArc.y = LMidArc.y + 1 / 10  'move up the grain line a smidgion to get line in proportion
            AddArcBP(MidSide, LMidArc, LCfBottom)
            CircleMarking(LCfBottom)
            dpP0.x = FUDartPoint.x - 1
            dpP0.y = FUDartPoint.y - 1 / 2
            dpP1.x = FUDartPoint.x - 1
            dpP1.y = RCfBottom.y + 1 / 4
            DrawGrainline(dpP0, dpP1)
            dpP0.x = FUDartPoint.x - 3
            dpP0.y = LCfBottom.y + 2
            gsPieceName = "Lower Left Bra"
            DrawText(dpP0, 101)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' Side front (102): FSideWaist is reset to 1.5 inside the hip width on the waist, and
            ' the side seam from SideArmDepth to it is the length the back will use.
            FSideWaist.x = -(FHip - 1.5)
            FSideWaist.y = 0
            AddLineBP(SideArmDepth, FArmDepth)
            AddLineBP(FArmDepth, MidSide)
            CircleMarking(MidSide)
            AddArcBP(MidSide, LMidArc, LCfBottom)  'added sat for lace holes
            AddLineBP(SideArmDepth, FSideWaist)
            gdFSideseamLength = modCalculations.LINELENGTH(SideArmDepth, FSideWaist)
            dpP1.x = FSideHip.x
            dpP1.y = FSideHip.y + 1 / 4
            AddArcBP(FSideWaist, dpP1, FSideHip)
            CircleMarking(LCfBottom)

            ' Hem: the dart leg to FLDartPoint, down to FrontFinLength at FUDartPoint.x, and
            ' across to FSideHip at the side.
            AddLineBP(WaistLeftDart, FLDartPoint)
            dpP1.x = FUDartPoint.x
            dpP1.y = FrontFinLength
            AddLineBP(dpP1, FLDartPoint)
            dpP1.x = FUDartPoint.x
            dpP1.y = FrontFinLength
            AddLineBP(FSideHip, dpP1)
            P0.x = LCfBottom.x - 1 / 4
            P0.y = LCfBottom.y
            AddLineBP(LCfBottom, WaistLeftDart)

            dpP0.x = MidSide.x + 3
            dpP0.y = SideArmDepth.y - 4
            dpP1.x = dpP0.x
            dpP1.y = FLDartPoint.y + 1  'add from C.F. hem point
            DrawGrainline(dpP0, dpP1)
            dpP0.x = MidSide.x + 1
            dpP0.y = 3
            gsPieceName = "Corset Side Front"
            DrawText(dpP0, 102)

            ' Seam allowances for all five layers are added before any moves; the corset front
            ' stays in place.
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

            dpP0.x = -3
            dpP0.y = 2
            SeparatePieces(101, dpP0)
            dpP0.x = 0
            dpP0.y = 4
            SeparatePieces(131, dpP0)
            dpP0.x = -4
            dpP0.y = 0
            SeparatePieces(102, dpP0)
            ' After layer 103 moves, CorsetStraightBack drafts the back, which reads the side seam
            ' length stored from SideArmDepth to FSideWaist.
            dpP0.x = -1
            dpP0.y = 2
            SeparatePieces(103, dpP0)
            CorsetStraightBack()  ' separate for the Side Front panel
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back (104), back center panel (105) and side back (106) with two darts 3 apart.
    ''' BraTopCorsetFront calls it, and it relies on the side seam length that routine stored.
    ''' </summary>
    Friend Sub CorsetStraightBack()
        ' Back of all Corset patterns
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The back hem is at the dart bottom, HipDepth/2 below the waist. At the hem, the first
        ' dart's bottom drops 3 further and the second's 3/2.
        BLDartPoint.Y = -(udtSetting.HipDepth / 2)
        BackFinLength = BLDartPoint.Y

        udtStyle.NumBTorsoDarts = 1
        Depth = udtMeas.Cb / 2
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth

        ' The side waist sits 1.5 inside the hip width and BSideHip at the full hip, so the side
        ' seam flares out toward the hip line.
        BSideWaist.x = -(gdBodyWidth - (BHip - 1.5))
        BSideWaist.y = 0

        BSideHip.x = -(gdBodyWidth - BHip)
        BSideHip.y = BLDartPoint.y

        BWDart = GetBackDartWidth(BWaist, BHip)
        BWDart = BWDart / 2

        WaistLeftDart.x = BUDartPoint.x - BWDart / 2
        WaistLeftDart.y = 0
        WaistRightDart.x = BUDartPoint.x + BWDart / 2
        WaistRightDart.y = 0

        SideWaistLeftDart.x = BUDartPoint.x + 3 - BWDart / 2
        SideWaistLeftDart.y = 0
        SideWaistRightDart.x = BUDartPoint.x + 3 + BWDart / 2
        SideWaistRightDart.y = 0


        ' BArmDepth is laid from the front's side seam length, and both dart apexes take its
        ' height, so the top edge is level.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BUDartPoint.Y = BArmDepth.Y

        SideBUDartPoint.x = BUDartPoint.x + 3
        SideBUDartPoint.y = BUDartPoint.y
        SideBLDartPoint.x = SideBUDartPoint.x
        SideBLDartPoint.y = BLDartPoint.y


        ' create project for back shoulder darts and the final half shoulder line
        CalcBackShoulderDarts()

        CbNeckPt.x = -gdBodyWidth
        CbNeckPt.y = BArmDepth.y
        CbHem.x = -gdBodyWidth
        CbHem.y = BackFinLength
        ' BraClosure 5 draws a plain CB edge, and 1 draws a marking with a strip 1 wide to the
        ' left. The Select has no Case Else, so other values draw nothing along the CB.
        Select Case udtStyle.BraClosure
            Case 5
                AddLineBP(CbNeckPt, CbHem)
            Case 1
                DrawMarkings(CbNeckPt, CbHem)
                dpP0.x = CbNeckPt.x - 1
                dpP0.y = CbNeckPt.y

                AddLineBP(CbNeckPt, dpP0)
                dpP0.x = CbNeckPt.x - 1
                dpP0.y = CbNeckPt.y
                dpP1.x = CbHem.x - 1
                dpP1.y = CbHem.y
                AddLineBP(dpP0, dpP1)
                dpP1.x = CbHem.x - 1
                dpP1.y = CbHem.y
                AddLineBP(CbHem, dpP1)
        End Select

        'Next line added for the new dart mid point location add for sideside seam
        dpP1.x = BUDartPoint.x
        dpP1.y = CbNeckPt.y

        ' Back piece: the top edge to BUDartPoint, the left dart leg to BLDartPoint and 3 below
        ' it, and a hem from CbHem to there.
        AddLineBP(CbNeckPt, dpP1)
        AddLineBP(BUDartPoint, WaistLeftDart)
        AddLineBP(WaistLeftDart, BLDartPoint)
        dpP1.x = BLDartPoint.x
        dpP1.y = BLDartPoint.y - 3

        AddLineBP(BLDartPoint, dpP1)
        dpP1.x = BLDartPoint.x
        dpP1.y = BLDartPoint.y - 3
        AddLineBP(CbHem, dpP1)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' Center panel (105): the top between the two apexes, the right leg of the first dart and
        ' the left leg of the second, and a hem from 3 below the first dart bottom to 3/2 below
        ' the second.
        AddLineBP(BUDartPoint, SideBUDartPoint)
        'this was intending to point to the Shoulder Dart Pt.
        AddLineBP(BUDartPoint, WaistRightDart)
        AddLineBP(WaistRightDart, BLDartPoint)
        dpP1.x = BLDartPoint.x
        dpP1.y = BLDartPoint.y - 3

        AddLineBP(BLDartPoint, dpP1)
        dpP0.x = WaistRightDart.x + 1
        dpP0.y = BArmDepth.y - 2
        dpP1.x = WaistRightDart.x + 1
        dpP1.y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)
        AddLineBP(SideBUDartPoint, SideWaistLeftDart)

        AddLineBP(SideWaistLeftDart, SideBLDartPoint)
        dpP1.x = SideBLDartPoint.x
        dpP1.y = SideBLDartPoint.y - 3 / 2
        AddLineBP(SideBLDartPoint, dpP1)
        dpP0.x = BLDartPoint.x
        dpP0.y = BLDartPoint.y - 3
        dpP1.x = SideBLDartPoint.x
        dpP1.y = SideBLDartPoint.y - 3 / 2
        AddLineBP(dpP0, dpP1)
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)
        ' Side back (106): the top from BArmDepth, the right leg of the second dart, the side seam
        ' with a hem arc to BSideHip, and a hem to 3/2 below the second dart bottom.
        AddLineBP(BArmDepth, SideBUDartPoint)
        'this was intending to point to the Shoulder Dart Pt.
        AddLineBP(SideBUDartPoint, SideWaistRightDart)
        AddLineBP(SideWaistRightDart, SideBLDartPoint)
        dpP1.x = SideBLDartPoint.x
        dpP1.y = SideBLDartPoint.y - 3 / 2
        AddLineBP(SideBLDartPoint, dpP1)
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.x = BSideHip.x
        dpP0.y = BSideHip.y + 1 / 4
        AddArcBP(BSideWaist, dpP0, BSideHip)
        dpP1.x = SideBLDartPoint.x
        dpP1.y = SideBLDartPoint.y - 3 / 2
        AddLineBP(BSideHip, dpP1)

        dpP0.x = BArmDepth.x - 2
        dpP0.y = BArmDepth.y - 2
        dpP1.x = BArmDepth.x - 2
        dpP1.y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        dpP0.x = -(gdBodyWidth - 1)
        dpP0.y = BArmDepth.y - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.x = BUDartPoint.x + 1
        dpP0.y = BArmDepth.y - 1
        gsPieceName = "Back Center Panel"
        DrawText(dpP0, 105)

        dpP0.x = BArmDepth.x - 3
        dpP0.y = BArmDepth.y - 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 106)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)
        ' Same cumulative offsets as WaistCincherBack: the side back moves FHip + 2 left, the
        ' center panel 5 more and the back 5 more, recorded in gdSideBackXOffset and
        ' gdBackXOffset.
        dpP0.x = -(FHip + 2)
        dpP0.y = 0
        SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.x
        dpP0.x = dpP0.x - 5
        SeparatePieces(105, dpP0)
        dpP0.x = dpP0.x - 5
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.x
    End Sub
End Module
