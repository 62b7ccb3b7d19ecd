''' <summary>
''' Drafts corset, bustier, stay and waist-cincher pattern pieces into the active CAD drawing, with
''' one Friend Sub per style or per front or back half. Most subs place center front at x = 0,
''' center back at x = -gdBodyWidth and the waistline at y = 0. Each sub reads widths through
''' GetChest, GetWaist and GetHip and builds points in the shared module fields. For each piece it
''' then selects a layer and color, adds outline lines and three-point arcs, markings and a label,
''' adds seam allowance when udtSetting.SeamAll is positive, and moves the layer with
''' SeparatePieces. Back drafts read values a front draft leaves behind, chiefly gdFSideseamLength
''' and CfNeckPt, so a style's Front sub has to run before its Back sub; WaistCincher drafts its own
''' back by calling CorsetStraightBack.
''' </summary>
Module modCorsets

    'Module Data
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' SideTop, SideBottom, SideDartCenter and SideDartPt are filled by CalcSheathSideBustDart in
    ''' Corset5Front, and SideDartAngle is what CalcAngle returns for FUDartPoint and the two side
    ''' points.
    ''' </summary>
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim SideDartPt As Point2d
    Dim SideDartCenter As Point2d
    Dim SideDartAngle As Double

    ''' <summary>
    ''' Set only in Corset5Front, at half the NeckPt to ShoulderPt length plus
    ''' udtSetting.ShoulderDartPos along that shoulder line.
    ''' </summary>
    Dim ShoulderRight As Point2d

    ''' <summary>
    ''' Waist ends of a vertical dart, set half the dart width either side of the dart point's x in
    ''' Corset5Front and Corset5Back.
    ''' </summary>
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d

    ''' <summary>
    ''' CfWaistPt sits CfWaistDepth below the waistline and ends the center front line and lower
    ''' arcs in Corset3Front and Corset5Front.
    ''' </summary>
    Dim CbWaistPt As Point2d
    Dim CfWaistPt As Point2d

    ''' <summary>
    ''' FLDartPoint, FUDartPoint, BUDartPoint and BLDartPoint are filled by GetFrontDartPoint and
    ''' GetBackDartPoint; several subs then overwrite one coordinate, so their values depend on
    ''' which sub ran last.
    ''' </summary>
    Dim FLDartPoint As Point2d
    Dim BUDartPoint As Point2d
    Dim BLDartPoint As Point2d

    ''' <summary>
    ''' Y of the back waist line: 0 in most back drafts, -udtSetting.FinLength in
    ''' CorsetStraightBack, where it puts the lower edge below the waist.
    ''' </summary>
    Dim BackFinLength As Double
    ''' <summary>
    ''' Passed to and returned from the neckline and shoulder helpers; Corset3Back and
    ''' CorsetStraightBack copy ShoulderPt from gdpBShldPt instead.
    ''' </summary>
    Dim ShoulderPt As Point2d
    Dim NeckPt As Point2d

    Dim FUDartPoint As Point2d


    ''' <summary>
    ''' Armhole guide points; each draft that uses them sets UArmMid, ArmscyeTop and LArmMid itself
    ''' before drawing, so no value carries over between styles.
    ''' </summary>
    Dim UArmMid As Point2d
    Dim LArmMid As Point2d
    Dim BArmDepth As Point2d
    ''' <summary>
    ''' CfHem and CbHem are the lower ends of the center lines; their heights differ by style
    ''' (waistline, CfWaistDepth below it, or FinLength plus the waist depth).
    ''' </summary>
    Dim CfHem As Point2d
    Dim CbHem As Point2d
    Dim CfNeckPt As Point2d
    Dim CbNeckPt As Point2d
    Dim FSideWaist As Point2d

    ''' <summary>
    ''' Front armhole bottom at the side seam; every front draft ends by storing the
    ''' FArmDepth–FSideWaist length in gdFSideseamLength for the back.
    ''' </summary>
    Dim FArmDepth As Point2d

    ''' <summary>
    ''' Front waist seam points; CorsetStraightBack also writes its back dart legs into FWaistLeftDt
    ''' and FWaistRightDt, replacing any front values.
    ''' </summary>
    Dim FWaistRightDt As Point2d
    Dim FWaistLeftDt As Point2d


    Dim BWaistRightDt As Point2d
    Dim BWaistLeftDt As Point2d

    ''' <summary>
    ''' Back side waist; the back drafts usually replace a first guess with the point LocatePtArc
    ''' returns.
    ''' </summary>
    Dim BSideWaist As Point2d
    ''' <summary>
    ''' Half of the hip-minus-waist excess in Corset5Front, and half of GetFrontDartWidth in
    ''' WaistCincher.
    ''' </summary>
    Dim FWDart As Double
    Dim FHip As Double
    Dim BHip As Double

    ''' <summary>
    ''' ArmscyeBottom and the shoulder points are outputs of the armhole and shoulder helpers or, in
    ''' Corset5Front, of swinging points about FUDartPoint.
    ''' </summary>
    Dim ArmscyeBottom As Point2d
    Dim ArmscyeTop As Point2d
    Dim FShoulderLeft As Point2d
    Dim FShoulderRight As Point2d

    ''' <summary>
    ''' Scratch points for arc middles, label positions, grainline ends and line extensions; most
    ''' uses assign them just before the call that reads them.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' Front and back chest widths from GetChest, used as horizontal distances from center front or
    ''' center back.
    ''' </summary>
    Dim FChest As Double
    ''' <summary>
    ''' Corset4Front sets Cwd from its widths. Corset1Front and Corset2Front set it to zero
    ''' before reading it.
    ''' </summary>
    Dim Cwd As Double
    ''' <summary>
    ''' Vertical guide for the armhole level, set differently by each style (two thirds of
    ''' udtMeas.Cf, half of udtMeas.Cb, or a derived value).
    ''' </summary>
    Dim Depth As Double
    Dim BChest As Double
    ''' <summary>
    ''' Front and back waist widths from GetWaist; FHip and BHip come from GetHip in the styles that
    ''' need them.
    ''' </summary>
    Dim FWaist As Double

    ''' <summary>
    ''' Also reused throughout as a scratch length for seam lengths, spacing of markers and arc
    ''' lengths, and overwritten between uses.
    ''' </summary>
    Dim LegLength As Double ' Temp Var for neckline calc
    ''' <summary>
    ''' Scratch points P0 to P7 and P2a to P5a, reused for arc middles, marker ends and tab corners;
    ''' their meaning changes from step to step within a sub.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
    Dim P6 As Point2d
    Dim P7 As Point2d
    Dim P2a As Point2d
    Dim P3a As Point2d
    Dim P4a As Point2d
    Dim P5a As Point2d
    ''' <summary>
    ''' Front waist line height; 0 in most fronts and -udtSetting.FinLength in WaistCincher.
    ''' </summary>
    Dim FrontFinLength As Double
    ''' <summary>
    ''' Filled by BustCupAdjustment and passed on to CalcNeckShoulderPoints and
    ''' CorsetOffShoulderFrontNeckline.
    ''' </summary>
    Dim BustAdj As Double
    Dim BWaist As Double

    ''' <summary>
    ''' Drafts a two-piece front: a center front on layer 101 bounded by the CF line, an upper arc,
    ''' a straight panel seam and a lower arc, and a side front on layer 100 from that seam to the
    ''' side seam. The side seam length is stored in gdFSideseamLength for Corset1Back.
    ''' </summary>
    Friend Sub Corset1Front()

        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        'Draw Front Upper Corset

        udtSetting.StrapWidth = 1
        Depth = udtMeas.Cf / 3 * 2

        ' Top of the center line is udtMeas.Cf minus the neck depth, e.g. Cf 15 and FNeckDepth 3
        ' give y = 12; the arm depth starts 2 lower at x = -FChest.
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        CfHem.X = 0
        CfHem.Y = -udtSetting.CfWaistDepth
        FArmDepth.X = -FChest
        FArmDepth.Y = CfNeckPt.Y - 2
        FSideWaist.X = -FWaist ' waist
        FSideWaist.Y = 0

        ' Re-places FArmDepth along the line to FSideWaist by udtSetting.Armdrop, so the armhole
        ' bottom depends on the waist width as well as the chest width.
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)

        ' Top corner of the panel seam near the armhole, 2 in from the chest width and half a unit
        ' below neck level; it starts the arc that locates FUDartPoint and gets a triangle
        ' marking.
        Dim dp0 As Point2d
        dp0.X = -(FChest - 2)
        dp0.Y = CfNeckPt.Y - 0.5

        dpP0.X = (CfNeckPt.X - (1 / 4))
        dpP0.Y = CfNeckPt.Y
        ' The arc runs from dp0 through a point a quarter left of the neck to CfNeckPt, and
        ' FUDartPoint is taken on it at StrapWidth, giving the upper end of the panel seam.
        LocatePtArc(dp0, dpP0, CfNeckPt, udtSetting.StrapWidth, FUDartPoint)

        dpP0.X = (FSideWaist.X + (1 / 4))
        dpP0.Y = FSideWaist.Y
        Cwd = 0
        ' FWaistRightDt is taken on the arc from CfHem through a point a quarter inside the side
        ' waist to FSideWaist, at length CfWaistDepth; it is the lower end of the panel seam.
        LocatePtArc(CfHem, dpP0, FSideWaist, Cwd + udtSetting.CfWaistDepth, FWaistRightDt)


        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' Drawn on layer 101 together with the center front piece.
        DrawBustPt()

        DrawCF(CfNeckPt, CfHem)
        '===Added to set CF Line to be a Mirror Line
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Last must be called straight after DrawCF so the handle fetched is the CF line rather
        ' than a later entity.
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        If udtSetting.SeamAll > 0 Then

            '--- Strap Facing ---
            dpP1.X = CfNeckPt.X
            ' With seam allowance on, the CF line is extended by SeamAll past both the neck and
            ' the hem, so the marked center line also covers that margin.
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)

            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)

        End If


        dpP0.X = (CfNeckPt.X - (1 / 4))
        dpP0.Y = CfNeckPt.Y
        ' Upper edge of the center panel: an arc from CfNeckPt whose middle point is a quarter
        ' left at neck height, ending at FUDartPoint.
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)

        ' The panel seam is added on layer 101 here and again on layer 100 below, because each
        ' layer is seamed and separated as its own piece.
        AddLineBP(FWaistRightDt, FUDartPoint)

        dpP0.X = CfHem.X - (1 / 4)
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, FWaistRightDt)

        dpP0.X = -3
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Front"
        DrawText(dpP0, 101)

        'Draw Front Lower Corset

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Upper edge of the side front runs straight from the panel seam top to dp0; the armhole
        ' curve continues from dp0.
        AddLineBP(FUDartPoint, dp0)

        DrawTriangleMarking(FUDartPoint)
        DrawTriangleMarking(dp0)


        ' The armhole arc's middle point is a quarter along the side seam from FArmDepth, then
        ' moved a quarter off that line with LinePt at gdRAngle.
        Locate(FArmDepth, FSideWaist, (1 / 4), dpP0)
        LinePt(FArmDepth, dpP0, 1 / 4, gdRAngle, dpP0)
        AddArcBP(dp0, dpP0, FArmDepth)

        AddLineBP(FArmDepth, FSideWaist)
        ' Corset1Back reads this value to give its side seam the same length.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        'Add Front Waist line.
        AddLineBP(FWaistRightDt, FUDartPoint)

        'Curve the bottom

        dpP0.X = (FSideWaist.X + (1 / 4))
        dpP0.Y = FSideWaist.Y
        ' Lower edge of the side front: an arc from the side waist, with its middle point a
        ' quarter inside it, to the panel seam end FWaistRightDt.
        AddArcBP(FSideWaist, dpP0, FWaistRightDt)


        'Add Grainline

        dpP0.X = FArmDepth.X + 3
        dpP0.Y = FArmDepth.Y - 2

        dpP1.X = dpP0.X
        dpP1.Y = FSideWaist.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1 + (1 / 2)
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)

        ' Seam allowance is added per layer after every outline on that layer exists; the center
        ' front layer follows the side front.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        dpP0.X = -4
        dpP0.Y = 0

        ' Only the side front layer is moved, by -4 in x; the center front stays on the CF line.
        SeparatePieces(100, dpP0)


    End Sub
    ''' <summary>
    ''' Drafts the back on layer 104 with its side seam matched to the front, a neckline arc from CB
    ''' to a strap anchor and an armhole arc from the strap end. It then draws the strap through
    ''' CorsetStrap and a tab facing, moving each with SeparatePieces.
    ''' </summary>
    Friend Sub Corset1Back()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        Depth = udtMeas.Cf / 3 * 2

        ' CB starts at x = -gdBodyWidth with the same top height as the front, and CbHem starts on
        ' the waistline.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        CbHem.X = CbNeckPt.X
        CbHem.Y = 0

        BSideWaist.X = -(gdBodyWidth - BWaist)

        ' First guess for the side waist, one unit below the waistline at x = -(gdBodyWidth -
        ' BWaist), e.g. -10 for gdBodyWidth 18 and BWaist 8.
        BSideWaist.Y = -1

        dpP0.X = CbHem.X + (1 / 4)
        dpP0.Y = CbHem.Y
        ' LocatePtArc receives BSideWaist as end point and result, so the guess only shapes the
        ' arc through a point a quarter in from CbHem and is then replaced by the point returned
        ' for length BWaist.
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)

        ' dpP0 still holds the point beside CbHem from above; BArmDepth starts a quarter along the
        ' arc from the new BSideWaist toward CbHem.
        LocatePtArc(BSideWaist, dpP0, CbHem, 1 / 4, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 1 / 4, -gdRAngle, BArmDepth)
        ' Locate sets BArmDepth at gdFSideseamLength from BSideWaist, so the back side seam takes
        ' whatever length the last front draft stored.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        dpP0.X = CbNeckPt.X
        dpP0.Y = BArmDepth.Y
        ' dpP0 shares BArmDepth.Y and the CB x, so this is the horizontal width from CB to the arm
        ' depth; the strap anchor goes at half of it, one unit above neck height, e.g. CB -18 and
        ' BArmDepth.X -10 give 8 and x = -14.
        LegLength = LINELENGTH(dpP0, BArmDepth)

        Dim BArmCenterDp As Point2d
        BArmCenterDp.X = CbNeckPt.X + (LegLength / 2)
        BArmCenterDp.Y = CbNeckPt.Y + 1

        Dim BStrapPoint2d As Point2d
        ' The strap end first aims 2 across and half a unit down from the anchor, then Locate sets
        ' it 2 from the anchor in that direction, so the strap seam is 2 long.
        BStrapPoint2d.X = BArmCenterDp.X + 2
        BStrapPoint2d.Y = BArmCenterDp.Y - (1 / 2)
        Locate(BArmCenterDp, BStrapPoint2d, 2, BStrapPoint2d)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim CenterBackAdj As Integer
        CbNeckPt.X = CbNeckPt.X + CenterBackAdj
        CbHem.X = CbHem.X + CenterBackAdj
        AddLineBP(CbNeckPt, CbHem)

        'add grainline
        dpP0.X = CbNeckPt.X + 2
        dpP0.Y = CbNeckPt.Y - 1
        dpP1.X = CbHem.X + 2
        dpP1.Y = CbHem.Y + 1
        DrawGrainline(dpP0, dpP1)

        'curve the bottom
        dpP0.X = CbHem.X + (1 / 4)
        dpP0.Y = CbHem.Y
        ' Lower edge: an arc from CbHem, middle point a quarter in, to the side waist.
        AddArcBP(CbHem, dpP0, BSideWaist)

        'Add armdepth and set to a var for use in the trim
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = CbNeckPt.X + (1 / 4)
        dpP0.Y = CbNeckPt.Y
        ' Neckline arc from the CB neck, middle point a quarter in at the same height, up to the
        ' strap anchor.
        AddArcBP(CbNeckPt, dpP0, BArmCenterDp)


        '--- Armdepth curve ---
        Locate(BArmDepth, BSideWaist, (1 / 4), dpP0)
        LinePt(BArmDepth, dpP0, 1 / 4, -gdRAngle, dpP0)
        ' The armhole arc starts at the strap end and ends at BArmDepth, with its middle point a
        ' quarter along the side seam and moved a quarter with LinePt at -gdRAngle.
        AddArcBP(BStrapPoint2d, dpP0, BArmDepth)


        'Draw Strap

        AddLineBP(BArmCenterDp, BStrapPoint2d)

        ' The anchor gets a circle and the strap end a rectangle; CorsetStrap also marks its
        ' bottom edge with one circle and one rectangle.
        CircleMarking(BArmCenterDp)
        RectangleMarking(BStrapPoint2d)

        'Add title
        dpP0.X = CbNeckPt.X + 3
        ' The label height uses CfNeckPt.Y from the front draft, which equals this back's neck
        ' height when both ran with the same settings.
        dpP0.Y = CfNeckPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' CorsetStrap draws on layer 107 at the origin and seams it itself; the move of layer 107
        ' below places it at x offset -(gdBodyWidth + 12).
        CorsetStrap()

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.X = -8
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -(gdBodyWidth + 12)
        dpP0.Y = 0
        SeparatePieces(107, dpP0)

        'Create the Tab Pieces

        gdFacingLength = 1.5
        gdFacingWidth = 2
        gsPieceName = "Corset Tab"
        GeneralFacing(False, False)

        dpP0.X = 3
        dpP0.Y = 3
        SeparatePieces(129, dpP0)

    End Sub
    ''' <summary>
    ''' Same two-piece front as Corset1Front, but the side front gets a 2-unit strip below its lower
    ''' edge with four evenly spaced markings.
    ''' </summary>
    Friend Sub Corset2Front()
        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        'Draw Front Upper Corset

        udtSetting.StrapWidth = 1
        Depth = udtMeas.Cf / 3 * 2

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        CfHem.X = 0
        CfHem.Y = -udtSetting.CfWaistDepth
        FArmDepth.X = -FChest
        FArmDepth.Y = CfNeckPt.Y - 2
        FSideWaist.X = -FWaist ' waist
        FSideWaist.Y = 0

        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)

        Dim dp0 As Point2d
        dp0.X = -(FChest - 2)
        dp0.Y = CfNeckPt.Y - 0.5

        dpP0.X = CfNeckPt.X - (1 / 4)
        dpP0.Y = CfNeckPt.Y
        ' FUDartPoint is taken at StrapWidth along the arc from dp0 to CfNeckPt, exactly as in the
        ' first style.
        LocatePtArc(dp0, dpP0, CfNeckPt, udtSetting.StrapWidth, FUDartPoint)

        dpP0.X = FSideWaist.X + (1 / 4)
        dpP0.Y = FSideWaist.Y
        Cwd = 0
        ' With Cwd zero, FWaistRightDt is taken at CfWaistDepth along the lower arc from CfHem,
        ' matching Corset1Front.
        LocatePtArc(CfHem, dpP0, FSideWaist, Cwd + udtSetting.CfWaistDepth, FWaistRightDt)


        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        DrawBustPt()

        DrawCF(CfNeckPt, CfHem)
        '===Added to set CF Line to be a Mirror Line
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        If udtSetting.SeamAll > 0 Then

            '--- Neckline Facing ---
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            '--- Hemline Facing ---
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)

        End If

        dpP0.X = CfNeckPt.X - (1 / 4)
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)


        AddLineBP(FWaistRightDt, FUDartPoint)

        dpP0.X = CfHem.X - (1 / 4)
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, FWaistRightDt)

        dpP0.X = -3
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Front"
        DrawText(dpP0, 101)


        'Draw Front Lower Corset

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        AddLineBP(FUDartPoint, dp0)

        DrawTriangleMarking(FUDartPoint)
        DrawTriangleMarking(dp0)

        Locate(FArmDepth, FSideWaist, (1 / 4), dpP0)
        LinePt(FArmDepth, dpP0, 1 / 4, gdRAngle, dpP0)
        AddArcBP(dp0, dpP0, FArmDepth)

        AddLineBP(FArmDepth, FSideWaist)
        ' Corset2Back reads this length to size its side seam.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        'Add Front Waist line.
        AddLineBP(FWaistRightDt, FUDartPoint)

        ' Strip corners: P1 is 2 from FWaistRightDt toward the side waist then turned by LinePt at
        ' gdRAngle, and P0 is 2 from FSideWaist toward CfHem turned at -gdRAngle; P1 to P0 closes
        ' the strip.
        Locate(FWaistRightDt, FSideWaist, 2, P1)
        LinePt(FWaistRightDt, P1, 2, gdRAngle, P1)
        AddLineBP(FWaistRightDt, P1)

        Locate(FSideWaist, CfHem, 2, P0)
        LinePt(FSideWaist, P0, 2, -gdRAngle, P0)
        AddLineBP(FSideWaist, P0)

        AddLineBP(P1, P0)

        ' The strip edge is divided at 20, 40, 60 and 80 percent, e.g. an edge of 10 gives points
        ' 2, 4, 6 and 8 from P1.
        LegLength = LINELENGTH(P1, P0)
        Locate(P1, P0, LegLength * 0.2, P2)
        Locate(P1, P0, LegLength * 0.4, P3)
        Locate(P1, P0, LegLength * 0.6, P4)
        Locate(P1, P0, LegLength * 0.8, P5)

        ' Each marking is one fifth of the edge long (2 for an edge of 10), and each LinePt
        ' measures from the previous point so all four share one direction.
        LegLength = LegLength * 0.2
        LinePt(P2, P1, LegLength, gdRAngle, P2a)

        DrawMarkings(P2, P2a)

        LinePt(P3, P2, LegLength, gdRAngle, P3a)
        DrawMarkings(P3, P3a)

        LinePt(P4, P3, LegLength, gdRAngle, P4a)
        DrawMarkings(P4, P4a)

        LinePt(P5, P4, LegLength, gdRAngle, P5a)
        DrawMarkings(P5, P5a)

        'Add Grainline

        dpP0.X = FArmDepth.X + 3
        dpP0.Y = FArmDepth.Y - 2

        dpP1.X = dpP0.X
        dpP1.Y = FSideWaist.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1 + (1 / 2)
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)


        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        dpP0.X = -4
        dpP0.Y = 0

        SeparatePieces(100, dpP0)


    End Sub
    ''' <summary>
    ''' Back for the second corset with the same side seam, strap and armhole construction as
    ''' Corset1Back; the CB line is moved 1 toward the side and dropped to CfWaistDepth below the
    ''' waist, a pinning strip with four markings replaces the lower arc, and no tab facing is made.
    ''' </summary>
    Friend Sub Corset2Back()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        CbHem.X = CbNeckPt.X
        CbHem.Y = 0

        BSideWaist.X = -(gdBodyWidth - BWaist)

        BSideWaist.Y = -1

        dpP0.X = CbHem.X + (1 / 4)
        dpP0.Y = CbHem.Y
        ' As in Corset1Back, BSideWaist is both input and output of LocatePtArc, so the guess one
        ' unit below the waist is replaced.
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)

        LocatePtArc(BSideWaist, dpP0, CbHem, 1 / 4, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 1 / 4, -gdRAngle, BArmDepth)
        ' Sets the back side seam to the length stored by the last front draft.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        dpP0.X = CbNeckPt.X
        dpP0.Y = BArmDepth.Y
        LegLength = LINELENGTH(dpP0, BArmDepth)

        Dim BArmCenterDp As Point2d
        BArmCenterDp.X = CbNeckPt.X + (LegLength / 2)
        BArmCenterDp.Y = CbNeckPt.Y + 1

        Dim BStrapPoint2d As Point2d
        BStrapPoint2d.X = BArmCenterDp.X + 2
        BStrapPoint2d.Y = BArmCenterDp.Y - (1 / 2)
        Locate(BArmCenterDp, BStrapPoint2d, 2, BStrapPoint2d)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'Draw Markers for corset 2

        CbNeckPt.X = CbNeckPt.X + 1
        CbHem.X = CbHem.X + 1
        CbHem.Y = -udtSetting.CfWaistDepth
        AddLineBP(CbNeckPt, CbHem)

        'add grainline
        dpP0.X = CbNeckPt.X + 1
        dpP0.Y = CbNeckPt.Y - 1
        dpP1.X = CbHem.X + 1
        dpP1.Y = CbHem.Y + 1
        DrawGrainline(dpP0, dpP1)

        'Add armdepth and set to a var for use in the trim
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = CbNeckPt.X + (1 / 4)
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, BArmCenterDp)

        '--- Armdepth curve ---
        Locate(BArmDepth, BSideWaist, (1 / 4), dpP0)
        LinePt(BArmDepth, dpP0, 1 / 4, -gdRAngle, dpP0)
        AddArcBP(BStrapPoint2d, dpP0, BArmDepth)

        'Draw Strap

        AddLineBP(BArmCenterDp, BStrapPoint2d)


        '---Center Back Pinning Tab---

        Locate(CbHem, BSideWaist, 2, P1)
        LinePt(CbHem, P1, 2, -gdRAngle, P1)

        AddLineBP(CbHem, P1)
        Locate(BSideWaist, CbHem, 2, P0)
        LinePt(BSideWaist, P0, 2, gdRAngle, P0)

        AddLineBP(BSideWaist, P0)

        AddLineBP(P1, P0)

        ' Markings again sit at 20 to 80 percent of the strip edge and are one fifth of its length
        ' long.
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

        'Add title
        dpP0.X = CbNeckPt.X + 3
        dpP0.Y = CfNeckPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Draws the strap on layer 107 at the origin; it is moved below by -(gdBodyWidth + 10).
        CorsetStrap()

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.X = -7
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -(gdBodyWidth + 10)
        dpP0.Y = 0
        SeparatePieces(107, dpP0)


    End Sub
    ''' <summary>
    ''' Two-piece front whose top sits at udtSetting.CfLength; the waist is shared so the side front
    ''' width, the center front width and the gap between them add to FWaist. StrapWidth is not set
    ''' here, so the strap keeps the current setting.
    ''' </summary>
    Friend Sub Corset4Front()
        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        'Draw Front Upper Corset

        CfNeckPt.X = 0
        CfNeckPt.Y = udtSetting.CfLength

        CfHem.X = 0
        CfHem.Y = -udtSetting.CfWaistDepth
        FArmDepth.X = -FChest
        FArmDepth.Y = CfNeckPt.Y - 2
        ' FSideWaist.X copies FArmDepth.X before Locate moves FArmDepth, so the side waist stays
        ' at x = -FChest.
        FSideWaist.X = FArmDepth.X ' waist
        FSideWaist.Y = 0

        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)

        ' The panel seam top is at half the chest width, 3/4 above neck height, and FWaistLeftDt
        ' drops it straight to the waistline.
        FUDartPoint.X = -(FChest * 0.5)
        FUDartPoint.Y = CfNeckPt.Y + (3 / 4)

        FWaistLeftDt.X = FUDartPoint.X
        FWaistLeftDt.Y = 0

        dpP0.X = FWaistLeftDt.X
        dpP0.Y = 0
        ' LegLength is the distance from the side waist to FWaistLeftDt, i.e. the side front's
        ' waist width, and Cwd is what remains of FWaist: FChest 10 and FWaist 8 give 5 and Cwd 3,
        ' so FWaistRightDt is at x = -3 and the gap from -5 to -3 is taken out between the pieces.
        LegLength = LINELENGTH(FSideWaist, dpP0)
        Cwd = FWaist - LegLength

        FWaistRightDt.X = -Cwd
        FWaistRightDt.Y = 0

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        DrawCF(CfNeckPt, CfHem)
        '===Added to set CF Line to be a Mirror Line
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        If udtSetting.SeamAll > 0 Then

            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)

            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)

        End If

        dpP0.X = CfNeckPt.X - (1 / 4)
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)

        ' The center front's lower edge is an arc from CfHem to a point half CfWaistDepth below
        ' FWaistRightDt, and its seam runs FUDartPoint to FWaistRightDt to that point.
        dpP0.X = CfHem.X - (1 / 4)
        dpP0.Y = CfHem.Y
        dpP1.X = FWaistRightDt.X
        dpP1.Y = FWaistRightDt.Y - udtSetting.CfWaistDepth / 2
        AddArcBP(CfHem, dpP0, dpP1)

        AddLineBP(FUDartPoint, FWaistRightDt)
        AddLineBP(FWaistRightDt, dpP1)
        LegLength = LINELENGTH(FUDartPoint, FWaistRightDt) + LINELENGTH(FWaistRightDt, dpP1)
        P1.X = FWaistLeftDt.X : P1.Y = FWaistLeftDt.Y - udtSetting.CfWaistDepth / 2
        ' LegLength becomes the center front seam length (through FWaistRightDt) minus the side
        ' front seam length FUDartPoint to P1; Locate measures this from the seam's lower end,
        ' e.g. 11 and 10.5 put the circle marking 0.5 up.
        LegLength = LINELENGTH(FUDartPoint, FWaistRightDt) + LINELENGTH(FWaistRightDt, dpP1) - LINELENGTH(FUDartPoint, P1)
        Locate(dpP1, FWaistRightDt, LegLength, P0)
        CircleMarking(P0)

        dpP0.X = -3
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Front"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The side front's top is two arcs meeting at the midpoint of FArmDepth and FUDartPoint,
        ' each with its middle point a quarter in from its own end.
        LocateMid(FArmDepth, FUDartPoint, P0)
        dpP0.X = FArmDepth.X + (1 / 4)
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P0)

        dpP0.X = FUDartPoint.X - (1 / 4)
        dpP0.Y = FUDartPoint.Y
        AddArcBP(FUDartPoint, dpP0, P0)

        CircleMarking(dpP0)

        AddLineBP(FArmDepth, FSideWaist)
        ' Corset4Back reads this length to size its side seam.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        dpP0.X = FSideWaist.X + (1 / 4)
        dpP0.Y = FSideWaist.Y
        dpP1.X = FWaistLeftDt.X
        dpP1.Y = FWaistLeftDt.Y - udtSetting.CfWaistDepth / 2
        ' The side front's lower edge ends half CfWaistDepth below the waistline under
        ' FUDartPoint, the same depth as the center front seam end, and is circle-marked for
        ' matching.
        AddArcBP(FSideWaist, dpP0, dpP1)
        AddLineBP(FUDartPoint, dpP1)
        CircleMarking(dpP1)

        'Add Grainline

        dpP0.X = FArmDepth.X + 3
        dpP0.Y = FArmDepth.Y - 2

        dpP1.X = dpP0.X
        dpP1.Y = FSideWaist.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1 + (1 / 2)
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)


        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        dpP0.X = -4
        dpP0.Y = 0

        SeparatePieces(100, dpP0)


    End Sub
    ''' <summary>
    ''' Back for the fourth corset, built like Corset1Back but with the top at udtSetting.CfLength
    ''' and the grainline 1 in from CB; the back and strap are moved by -7 and -(gdBodyWidth + 10)
    ''' before the tab facing is made.
    ''' </summary>
    Friend Sub Corset4Back()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtSetting.CfLength

        CbHem.X = CbNeckPt.X
        CbHem.Y = 0

        BSideWaist.X = -(gdBodyWidth - BWaist)

        BSideWaist.Y = -1

        dpP0.X = CbHem.X + (1 / 4)
        dpP0.Y = CbHem.Y
        ' BSideWaist is both input and output, so the guess one unit below the waist only shapes
        ' the arc.
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)

        LocatePtArc(BSideWaist, dpP0, CbHem, 1 / 4, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 1 / 4, -gdRAngle, BArmDepth)
        ' Gives the back side seam the length the last front draft stored.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        dpP0.X = CbNeckPt.X
        dpP0.Y = BArmDepth.Y
        ' Horizontal width from CB to the arm depth; the strap anchor goes at half of it.
        LegLength = LINELENGTH(dpP0, BArmDepth)

        Dim BArmCenterDp As Point2d
        BArmCenterDp.X = CbNeckPt.X + (LegLength / 2)
        BArmCenterDp.Y = CbNeckPt.Y + 1

        Dim BStrapPoint2d As Point2d
        BStrapPoint2d.X = BArmCenterDp.X + 2
        BStrapPoint2d.Y = BArmCenterDp.Y - (1 / 2)
        Locate(BArmCenterDp, BStrapPoint2d, 2, BStrapPoint2d)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim CenterBackAdj As Integer
        CbNeckPt.X = CbNeckPt.X + CenterBackAdj
        CbHem.X = CbHem.X + CenterBackAdj
        AddLineBP(CbNeckPt, CbHem)

        'add grainline
        dpP0.X = CbNeckPt.X + 1
        dpP0.Y = CbNeckPt.Y - 1
        dpP1.X = CbHem.X + 1
        dpP1.Y = CbHem.Y + 1
        DrawGrainline(dpP0, dpP1)

        'curve the bottom
        dpP0.X = CbHem.X + (1 / 4)
        dpP0.Y = CbHem.Y
        AddArcBP(CbHem, dpP0, BSideWaist)

        'Add armdepth and set to a var for use in the trim
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = CbNeckPt.X + (1 / 4)
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, BArmCenterDp)


        '--- Armdepth curve ---
        Locate(BArmDepth, BSideWaist, (1 / 4), dpP0)
        LinePt(BArmDepth, dpP0, 1 / 4, -gdRAngle, dpP0)
        AddArcBP(BStrapPoint2d, dpP0, BArmDepth)

        'Draw Strap

        AddLineBP(BArmCenterDp, BStrapPoint2d)

        'Add title
        dpP0.X = CbNeckPt.X + 3
        ' Uses the front's CfNeckPt.Y for the label height.
        dpP0.Y = CfNeckPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        CorsetStrap()
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.X = -7
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -(gdBodyWidth + 10)
        dpP0.Y = 0
        SeparatePieces(107, dpP0)


        'Create the Tab Pieces

        gdFacingLength = 1.5
        gdFacingWidth = 2
        gsPieceName = "Corset Tab"
        GeneralFacing(False, False)

        dpP0.X = 3
        dpP0.Y = 3
        SeparatePieces(129, dpP0)


    End Sub
    ''' <summary>
    ''' Front for the third corset, built with the bodice neckline and armhole helpers: a stomacher
    ''' on layer 101 cut from the neckline, and a main front on layer 100 with shoulder, armhole and
    ''' side seam. Any exception goes to GeneralError with this method's name, and what was drawn
    ''' before it stays in the drawing.
    ''' </summary>
    Friend Sub Corset3Front()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Dim BustDartWidth As Double
            Dim HalfBackWidth As Double = udtMeas.Cb
            Depth = udtMeas.Cf / 3 * 2
            ' Depth is two thirds of udtMeas.Cf and is then lowered by BustDartWidth minus 0.375,
            ' which works out to udtMeas.Cb / 2 - 0.625: Cf 15 and Cb 16 give Depth 10,
            ' BustDartWidth 3, then 7.375.
            BustDartWidth = Depth + 1 - udtMeas.Cb / 2
            'Align Armscyes
            Depth = Depth - (BustDartWidth - 0.375)

            FrontFinLength = 0
            'Movement to align 0 at front with back sideseams
            BackFinLength = 0

            dpP0.X = -FChest
            dpP0.Y = Depth - 0
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' FArmDepth is placed Armdrop along the line from the chest point at that depth to the
            ' hip point on the waist, then raised half a unit.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + (1 / 2)

            FSideWaist.X = -FWaist
            FSideWaist.Y = FrontFinLength

            'Calculate Neckline

            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

            CfWaistPt.X = 0
            CfWaistPt.Y = -udtSetting.CfWaistDepth

            '===Calc points for Front Neckline
            CalcNeckline()

            'BustAdj Neckline Calc
            CalcNeckShoulderPoints(BustAdj)

            'Calculate Armhole
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'Draw Stomacher

            'Front
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            'Calculations for NeckLine
            dpP0.X = NeckPt.X
            dpP0.Y = CfNeckPt.Y
            ' dpP0 shares the neck height, so LegLength is the horizontal distance from NeckPt.X
            ' to the CF; the slot base goes a third of it in from the CF, 4 below the waist, e.g.
            ' NeckPt.X -3 gives P0 at (-1, -4).
            LegLength = LINELENGTH(dpP0, CfNeckPt)

            P0.X = -(LegLength / 3)
            P0.Y = -4


            '=== Added for BustAdj
            dpP2.X = NeckPt.X
            dpP2.Y = CfNeckPt.Y
            ' P1 is where the NeckPt–P0 line meets the horizontal through CfNeckPt, since dpP2
            ' takes NeckPt.X at neck height; it is the stomacher's top corner.
            FindInt(NeckPt, P0, CfNeckPt, dpP2, P1)

            AddLineBP(CfNeckPt, P1)


            CircleMarking(P1)


            ' CF line from the neck to CfWaistPt, tagged as mirror line when Last succeeds.
            DrawCF(CfNeckPt, CfWaistPt)
            '===Added to set CF Line to be a Mirror Line
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

            If udtSetting.SeamAll > 0 Then

                dpP1.X = CfNeckPt.X
                dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                DrawCF(CfNeckPt, dpP1)

                dpP1.X = CfWaistPt.X
                dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
                DrawCF(CfWaistPt, dpP1)

            End If

            dpP0.X = 0
            dpP0.Y = 0
            ' Place-on-fold text goes at the origin turned by gdRAngle.
            DrawPlaceOnFoldText(dpP0, gdRAngle)

            '--- MarkSlot in Stomacher ---
            '=== Repaired to accommodate use of BustAdj
            dpP1.X = -(LegLength / 3 - 0.05)
            dpP1.Y = -4.25
            ' The slot edge is an arc from P0 through a point 0.05 further in and a quarter lower
            ' to CfWaistPt; the line P1 to P0 closes the stomacher's side.
            AddArcBP(P0, dpP1, CfWaistPt)
            AddLineBP(P1, P0)

            dpP0.X = -(LegLength / 3)
            dpP0.Y = -4
            ' P0 is reused: it becomes the point 3 from the slot base toward P1, and the main
            ' front's neckline below ends there instead of at the slot base.
            Locate(dpP0, P1, 3, P0)
            CircleMarking(P0)

            dpP0.X = -3
            dpP0.Y = CfNeckPt.Y - 2
            gsPieceName = "Stomacher"
            DrawText(dpP0, 101)

            'Draw Main Front

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            '--- Front Neckline Markings ---
            AddLineBP(NeckPt, P0)
            CircleMarking(P0)
            CircleMarking(P1)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, FShoulderRight, FShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            AddLineBP(FArmDepth, FSideWaist)

            '--- Add Grainline ---

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FSideWaist.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideWaist.X + (1 / 4)
            dpP0.Y = FSideWaist.Y
            ' Lower edge from the side waist, middle point a quarter in, to the new P0.
            AddArcBP(FSideWaist, dpP0, P0)

            ' Shares the side waist x and side seam length with the back draft, which pins its
            ' side seam with gdFSideseamLength.
            gdpFSideWaist.X = FSideWaist.X
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)


            'Draw Panel Cutline
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            '--- Add Seam Allowance ---

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            '--- Separate ---
            dpP0.X = 5
            dpP0.Y = 0
            ' Here the stomacher layer moves by +5 and the main front stays in place.
            SeparatePieces(101, dpP0)


        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ' ===================================================
    Friend Sub Corset3Back()

        'Draw Main Back

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        ' Draws the back for the third corset on layer 104 with the back neckline, center back,
        ' shoulder and armhole helpers, then seams it and moves it by -8, storing that offset in
        ' gdSloperXOffset and gdBackXOffset.
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        ' Called with 0 rather than a bust adjustment, since the back takes none.
        CalcNeckShoulderPoints(0)

        BackFinLength = 0
        Depth = udtMeas.Cb / 2 * 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Depth is half of udtMeas.Cb, so Cb 16 and Armdrop 1 put the first arm depth at y = 7.
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - BWaist)

        BSideWaist.Y = BackFinLength

        Dim BNeckPt As Point2d
        Dim BackNeckWidth As Double
        CbNeckPt.X = -(gdBodyWidth - BackNeckWidth)
        CbNeckPt.Y = 3
        CbWaistPt.X = -(gdBodyWidth - BackNeckWidth)

        CbWaistPt.Y = BackFinLength
        DrawBackNeckline(BackFinLength, 104, colUBack)

        ' The center back starts CbExtension below BackFinLength.
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, 0, 104, colUBack)

        '==============================================
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        '==============================================
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        gdpBSideWaist.X = BSideWaist.X

        'Draw Shoulders
        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        UArmMid.X = ShoulderPt.X - (1 / 8)
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - (1 / 4) + udtSetting.BChestWidth
        ' The armhole top is halfway between shoulder height and arm depth plus BChestLevel, e.g.
        ' shoulder 15 and arm depth 7 give 11 + BChestLevel.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        '=== Added to pin the SideSeam before the midpt of the Arm is calculated
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - (1 / 4)

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop, LArmMid)

        '==============================================

        'Add Lines

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(CbWaistPt, BSideWaist)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = 4
        gsPieceName = "Bodice Back"
        DrawText(dpP0, 104)


        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.X = -8
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        ' Later back steps read these offsets to know where this back was moved.
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Drafts six bustier panels in one pass: center front (101), front (100), side front (102),
    ''' side panel (105), side back (104) and back (107). Panel widths at chest, waist and hip are
    ''' fixed fractions of the chest, waist and hip widths, and each hem steps by fractions of
    ''' CfWaistDepth or CbWaistDepth so neighbouring seams end at matching depths.
    ''' </summary>
    Friend Sub BustierFront()
        BustCupAdjustment(BustAdj)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        Dim dpFPin, dpFArc, dpFDart, dpMidBF, dpLDartF, dpMidFFp, dpLDartFFp, dpMidBSF, dpLDartSF, dpMidSFp, dpLDartSFp, dpfcf As Point2d
        ' The side line is at half the body width, e.g. gdBodyWidth 18 gives x = -9; dpfcf sits
        ' one unit below neck height and dpffin at the fin depth below the waist.
        dpfcf.X = -(gdBodyWidth / 2)
        dpfcf.Y = udtMeas.Cf - udtSetting.FNeckDepth - 1
        Dim dpffin As Point2d
        dpffin.X = dpfcf.X
        dpffin.Y = -udtSetting.FinLength
        Dim dpfside As Point2d
        dpfside.X = dpfcf.X
        dpfside.Y = 0

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1
        CfHem.X = 0
        ' The center lines run FinLength plus the waist depth below the waistline; CB starts one
        ' unit above the front neck height.
        CfHem.Y = -(udtSetting.FinLength + udtSetting.CfWaistDepth)
        CbHem.X = -gdBodyWidth
        CbHem.Y = -(udtSetting.FinLength + udtSetting.CbWaistDepth)

        ' The center front panel is 0.14 of the waist, chest and hip widths across at each level,
        ' e.g. FWaist 8 puts its waist pin at x = -1.12.
        dpFPin.X = -(FWaist * 0.14)
        dpFPin.Y = 0
        dpFArc.X = -(FChest * 0.14)
        dpFArc.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.5
        dpFDart.X = -(FHip * 0.14)
        dpFDart.Y = -udtSetting.FinLength

        'Align Front and back pts for Up and Down Darts
        '(1/3) down the side between CF and CB

        dpP0.X = 0
        dpP0.Y = 0

        Dim dpFMid As Point2d
        ' The front panel's center dpFMid is placed gdBodyWidth / 6 along the line from the origin
        ' to the side point, e.g. 3 for gdBodyWidth 18.
        Locate(dpP0, dpfside, gdBodyWidth / 2 / 3, dpFMid)

        'dpMidBF is up Front Center Panel Front on BN side
        dpMidBF.X = dpFMid.X + FChest * 0.14
        dpMidBF.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.5

        'dpLDartF is down Front Center Panel Front on CF side
        dpLDartF.X = dpFMid.X - FChest * 0.17
        dpLDartF.Y = udtMeas.Cf - udtSetting.FNeckDepth

        Dim dpFWaistR, dpFWaistL As Point2d
        Locate(dpFMid, dpP0, FWaist * 0.14, dpFWaistR)
        Locate(dpFMid, dpfside, FWaist * 0.12, dpFWaistL)
        dpMidFFp.X = dpFMid.X + FHip * 0.14
        dpMidFFp.Y = -udtSetting.FinLength
        dpLDartFFp.X = dpFMid.X - FHip * 0.12
        dpLDartFFp.Y = -udtSetting.FinLength

        Dim dpSFMid As Point2d
        ' The side front's center is placed the same gdBodyWidth / 6 from the side point toward
        ' the origin.
        Locate(dpfside, dpP0, gdBodyWidth / 2 / 3, dpSFMid)

        '---------------------------------
        'dpMidBSF is up Front Side Panel Front on BN side
        dpMidBSF.X = dpSFMid.X + FChest * 0.11
        dpMidBSF.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpLDartSF.X = dpSFMid.X - FChest * 0.19
        dpLDartSF.Y = udtMeas.Cf - udtSetting.FNeckDepth

        Dim dpSFWaistR, dpSFWaistL As Point2d
        Locate(dpSFMid, dpP0, FWaist * 0.11, dpSFWaistR)
        Locate(dpSFMid, dpfside, FWaist * 0.14, dpSFWaistL)
        dpMidSFp.X = dpSFMid.X + FHip * 0.11
        dpMidSFp.Y = -udtSetting.FinLength
        dpLDartSFp.X = dpSFMid.X - FHip * 0.14
        dpLDartSFp.Y = -udtSetting.FinLength

        ' The side panel's waist pins sit 0.35 FWaist inside and 0.25 BWaist outside the side
        ' line, e.g. side -9 and both waists 8 give -6.2 and -11.
        FSideWaist.X = dpfside.X + (FWaist * 0.35)
        FSideWaist.Y = 0

        BSideWaist.X = dpfside.X - (BWaist * 0.25)
        BSideWaist.Y = 0


        '---------------------------------
        Dim dpFArcN As Point2d
        dpFArcN.X = dpfcf.X + (FChest * 0.25)
        dpFArcN.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Dim dpBArcS As Point2d
        dpBArcS.X = dpfcf.X - (BChest * 0.25)
        dpBArcS.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Dim dpFDartN As Point2d
        dpFDartN.X = dpfcf.X + (FHip * 0.35)
        dpFDartN.Y = -udtSetting.FinLength
        Dim dpBDartS As Point2d
        dpBDartS.X = dpfcf.X - (BHip * 0.3)
        dpBDartS.Y = -udtSetting.FinLength

        Dim dpBPinN As Point2d
        ' The back panel runs from CB by half the back waist, half the back chest and 0.4 of the
        ' back hip.
        dpBPinN.X = -(gdBodyWidth - (BWaist * 0.5))
        dpBPinN.Y = 0
        Dim dpBArcN As Point2d
        dpBArcN.X = -(gdBodyWidth - (BChest * 0.5))
        dpBArcN.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Dim dpBDartN As Point2d
        dpBDartN.X = -(gdBodyWidth - (BHip * 0.4))
        dpBDartN.Y = -udtSetting.FinLength

        dpP0.X = -gdBodyWidth
        dpP0.Y = 0

        Dim dpMidatSID, dpMidBSd, dpLDartSd As Point2d
        ' The side back is centered on the midpoint of the waistline from CB to the side line,
        ' with 0.125 of each back width on either side.
        LocateMid(dpP0, dpfside, dpMidatSID)

        Locate(dpMidatSID, dpP0, BWaist * 0.125, dpMidBSd)
        Locate(dpMidatSID, dpfside, BWaist * 0.125, dpLDartSd)

        Dim dpBArcSdR, dpBArcSdL As Point2d
        dpBArcSdL.X = dpMidatSID.X - BChest * 0.125
        dpBArcSdL.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpBArcSdR.X = dpMidatSID.X + BChest * 0.125
        dpBArcSdR.Y = udtMeas.Cf - udtSetting.FNeckDepth

        Dim dpBDartSdR, dpBDartSdL As Point2d
        dpBDartSdL.X = dpMidatSID.X - BHip * 0.125
        dpBDartSdL.Y = -udtSetting.FinLength
        dpBDartSdR.X = dpMidatSID.X + BHip * 0.125
        dpBDartSdR.Y = -udtSetting.FinLength


        '====Begin Center Front Drawing====================
        '==================================

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.X = 0
        dpP0.Y = 0

        DrawMarkings(dpP0, dpFPin)
        ' UClosure 3 and 17 to 19 make the CF an outline edge with AddLineBP; any other value
        ' draws it with DrawCF as a marked line, tagged as the mirror line and extended by
        ' SeamAll.
        Select Case udtStyle.UClosure
            Case 3, 17 To 19
                AddLineBP(CfNeckPt, CfHem)
            Case Else
                'Draw line just for marking
                DrawCF(CfNeckPt, CfHem)
                'Added to set CF Line to be a Mirror Line
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    '--- Neckline Facing ---
                    dpP1.X = CfNeckPt.X
                    dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                    DrawCF(CfNeckPt, dpP1)
                    '--- Hemline Facing ---
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                    DrawCF(CfHem, dpP1)
                End If
        End Select


        dpP0.X = -(1 / 4)
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, dpFArc)


        ' Hem depths step from the CF: CfHem is at FinLength + CfWaistDepth, then 0.75, 0.5 and
        ' 0.25 of CfWaistDepth below the fin at each later seam; FinLength 2 and CfWaistDepth 2
        ' give -4, -3.5, -3 and -2.5.
        dpFDart.Y = dpFDart.Y - (udtSetting.CfWaistDepth * 0.75)
        AddLineBP(CfHem, dpFDart)


        ' The panel's side edge is one arc from the chest point through the waist pin to the hip
        ' point.
        AddArcBP(dpFArc, dpFPin, dpFDart)

        dpP0.X = -1
        dpP0.Y = -1

        gsPieceName = "Center Front"
        DrawText(dpP0, 101)

        '====Begin Front===================================
        '==================================

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The waist marking spans the panel between its two waist points.
        DrawMarkings(dpFWaistR, dpFWaistL)
        dpLDartF.Y = dpLDartF.Y + 1
        dpP0.X = dpLDartF.X + (1 / 4)
        dpP0.Y = dpLDartF.Y
        ' The top corner on the side edge is raised by 1, and the top arc's middle point is a
        ' quarter further toward the CF at that height.
        AddArcBP(dpMidBF, dpP0, dpLDartF)

        dpMidFFp.Y = dpMidFFp.Y - (udtSetting.CfWaistDepth * 0.75)
        dpLDartFFp.Y = dpLDartFFp.Y - (udtSetting.CfWaistDepth * 0.5)
        AddLineBP(dpMidFFp, dpLDartFFp)
        ' The CF-side edge is one arc from the chest point through the right waist point to the
        ' hip point.
        AddArcBP(dpMidBF, dpFWaistR, dpMidFFp)


        dpP0.X = dpLDartF.X
        dpP0.Y = dpLDartF.Y - (1 / 4)
        ' The side edge is drawn as two arcs meeting at the left waist point, each with a middle
        ' point a quarter below its start.
        AddArcBP(dpLDartF, dpP0, dpFWaistL)

        dpP0.X = dpFWaistL.X
        dpP0.Y = dpFWaistL.Y - (1 / 4)
        AddArcBP(dpFWaistL, dpP0, dpLDartFFp)

        dpP0.X = dpFMid.X
        dpP0.Y = dpLDartF.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = dpLDartFFp.Y + 1

        DrawGrainline(dpP0, dpP1)

        dpP0.X = dpFWaistL.X + (1 / 2)
        dpP0.Y = -1
        gsPieceName = "Front"
        DrawStyleText(dpP0, 100)

        'Set Layer for Side Front

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The side front repeats the front's construction with its own fractions and its hem at
        ' 0.5 and 0.25 of CfWaistDepth.
        DrawMarkings(dpSFWaistR, dpSFWaistL)

        dpMidBSF.Y = dpMidBSF.Y + 1
        dpLDartSF.Y = dpLDartSF.Y + (1 / 2)

        dpP0.X = dpMidBSF.X - (1 / 4)
        dpP0.Y = dpMidBSF.Y
        AddArcBP(dpMidBSF, dpP0, dpLDartSF)

        dpMidSFp.Y = dpMidSFp.Y - (udtSetting.CfWaistDepth * 0.5)
        dpLDartSFp.Y = dpLDartSFp.Y - (udtSetting.CfWaistDepth * 0.25)
        AddLineBP(dpMidSFp, dpLDartSFp)

        dpP0.X = dpMidBSF.X
        dpP0.Y = dpMidBSF.Y - (1 / 4)
        AddArcBP(dpMidBSF, dpP0, dpSFWaistR)

        dpP0.X = dpSFWaistR.X
        dpP0.Y = dpSFWaistR.Y - (1 / 4)
        AddArcBP(dpSFWaistR, dpP0, dpMidSFp)

        dpP0.X = dpLDartSF.X
        dpP0.Y = dpLDartSF.Y - (1 / 4)
        AddArcBP(dpLDartSF, dpP0, dpSFWaistL)

        dpP0.X = dpSFWaistL.X
        dpP0.Y = dpSFWaistL.Y - (1 / 4)
        AddArcBP(dpSFWaistL, dpP0, dpLDartSFp)

        dpP0.X = dpSFMid.X
        dpP0.Y = dpLDartSF.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = dpLDartSFp.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = dpSFWaistL.X + (1 / 4)
        dpP0.Y = -1

        gsPieceName = "Side Front"
        DrawText(dpP0, 102)

        '---------------------------------------
        'SIDE PANEL

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The side panel's top arc rises half a unit at the front and drops half a unit at the
        ' back; dpfcf is moved to the back end's height as the arc's middle point.
        dpFArcN.Y = dpFArcN.Y + (1 / 2)
        dpBArcS.Y = dpBArcS.Y - (1 / 2)
        dpfcf.Y = dpBArcS.Y

        DrawMarkings(dpfside, BSideWaist)
        DrawMarkings(FSideWaist, dpfside)

        AddArcBP(dpFArcN, dpfcf, dpBArcS)

        dpP0.X = dpffin.X
        dpP0.Y = dpFDartN.Y
        dpFDartN.Y = dpFDartN.Y - (udtSetting.CfWaistDepth * 0.25)
        ' At the side panel's back end the hem is raised by 0.67 CbWaistDepth instead of lowered.
        dpBDartS.Y = dpBDartS.Y + (udtSetting.CbWaistDepth * 0.67)

        dpP0.X = dpFDartN.X - (1 / 4)
        dpP0.Y = dpFDartN.Y
        AddArcBP(dpFDartN, dpP0, dpBDartS)

        ' The side panel's two long edges are arcs through the waist pins FSideWaist and
        ' BSideWaist.
        AddArcBP(dpFArcN, FSideWaist, dpFDartN)
        AddArcBP(dpBArcS, BSideWaist, dpBDartS)

        dpP0.X = dpfcf.X
        dpP0.Y = dpfcf.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = dpffin.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = dpfcf.X
        dpP0.Y = -1

        gsPieceName = "Side Panel"
        DrawText(dpP0, 105)


        '-----------------------------------
        'BACK CENTER PANEL
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawMarkings(dpMidBSd, dpLDartSd)

        ' The side back's top drops half a unit on its side-panel edge; its hem points are raised
        ' by 0.67 and 0.33 CbWaistDepth.
        dpBArcSdR.Y = dpBArcSdR.Y - (1 / 2)
        AddLineBP(dpBArcSdL, dpBArcSdR)

        dpBDartSdR.Y = dpBDartSdR.Y + (udtSetting.CbWaistDepth * 0.67)
        dpBDartSdL.Y = dpBDartSdL.Y + (udtSetting.CbWaistDepth * 0.33)
        AddLineBP(dpBDartSdL, dpBDartSdR)
        AddArcBP(dpBArcSdR, dpLDartSd, dpBDartSdR)
        AddArcBP(dpBArcSdL, dpMidBSd, dpBDartSdL)

        dpP0.X = dpMidatSID.X
        dpP0.Y = dpBArcSdL.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = dpBDartSdL.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = dpMidBSd.X + (1 / 4)
        dpP0.Y = -1

        gsPieceName = "Side Back"
        DrawText(dpP0, 104)

        '-----------------------------------
        'BACK PANEL
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        ' BClosure 1, 16, 19 and 20 make the CB an outline edge; any other value draws it as a
        ' marked line tagged as the mirror line.
        Select Case udtStyle.BClosure
            Case 1, 16, 19, 20
                AddLineBP(CbNeckPt, CbHem)
            Case Else
                'Draw line just for marking
                DrawCB(CbNeckPt, CbHem)
                '===Added to set CB Line to be a Mirror Line
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbNeckPt.X
                    dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                    DrawCF(CbNeckPt, dpP1)
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    DrawCF(CbHem, dpP1)
                End If
        End Select

        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        DrawMarkings(dpP0, dpBPinN)
        dpP0.X = CbNeckPt.X + (1 / 4)
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, dpBArcN)

        dpBDartN.Y = dpBDartN.Y + (udtSetting.CbWaistDepth * 0.33)
        ' The back's lower corner at its side is raised 0.33 CbWaistDepth, matching the side
        ' back's neighbouring corner.
        AddLineBP(CbHem, dpBDartN)

        AddArcBP(dpBArcN, dpBPinN, dpBDartN)

        dpP0.X = CbNeckPt.X + 1
        dpP0.Y = -1
        gsPieceName = "Back"
        DrawText(dpP0, 107)

        ' Seams are added only after all six panels exist, one layer at a time.
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' Panels move left by growing amounts (-3, -5, -9, -11, -15) so they sit apart; the center
        ' front stays at the CF.
        dpP0.X = -3
        dpP0.Y = 0
        SeparatePieces(100, dpP0)

        dpP0.X = -5
        dpP0.Y = 0
        SeparatePieces(102, dpP0)

        dpP0.X = -9
        dpP0.Y = 0
        SeparatePieces(105, dpP0)

        dpP0.X = -11
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -15
        dpP0.Y = 0
        SeparatePieces(107, dpP0)

    End Sub
    ''' <summary>
    ''' Front for the sixth corset: a center front on layer 101, a side front on 100 whose lower
    ''' seam is cut to the center front's seam length, and a busk pocket piece on 102 traced over
    ''' the upper center front.
    ''' </summary>
    Friend Sub Corset6Front()
        BustCupAdjustment(BustAdj)
        'Draw Front Upper Corset
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CfNeckPt.X = 0

        CfNeckPt.Y = udtSetting.CfLength
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfWaistDepth
        FArmDepth.X = -FChest
        FArmDepth.Y = CfNeckPt.Y - 2
        FSideWaist.X = -FWaist


        FSideWaist.Y = 0
        ' Locate uses FSideWaist at x = -FWaist here; the side waist is recomputed right after.
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)

        'Calculating Points
        FUDartPoint.X = -(FChest * 0.5)
        FUDartPoint.Y = CfNeckPt.Y + (3 / 4)

        ' The side front's waist width is a quarter of FWaist minus 2 out from the seam, e.g.
        ' FChest 10 and FWaist 10 give -5 - 2 = -7; Corset6Back takes the other three quarters.
        FSideWaist.X = (FUDartPoint.X - ((FWaist - 2) * 0.25))

        FWaistLeftDt.X = FUDartPoint.X
        FWaistLeftDt.Y = 0

        ' The center front is 2 wide at the waist, which is why 2 is taken off FWaist before it is
        ' split.
        FWaistRightDt.X = -2
        FWaistRightDt.Y = 0

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        'Center Front
        DrawCF(CfNeckPt, CfHem)
        '===Added to set CF Line to be a Mirror Line
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        If udtSetting.SeamAll > 0 Then
            '--- Neckline Facing ---
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            '--- Hemline Facing ---
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If

        dpP0.X = CfNeckPt.X - (1 / 4)
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)


        AddLineBP(FWaistRightDt, FUDartPoint)

        'Add CP of Dart
        Locate(FWaistRightDt, FUDartPoint, -(udtSetting.CfWaistDepth * 0.75), P0)
        P0.X = P0.X - (1 / 2)
        AddLineBP(FWaistRightDt, P0)
        CircleMarking(P0)
        'Get Length
        LegLength = LINELENGTH(FUDartPoint, FWaistRightDt) + LINELENGTH(FWaistRightDt, P0)

        dpP0.X = CfHem.X - (1 / 4)
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, P0)

        dpP0.X = -3
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Front"
        DrawText(dpP0, 101)

        'Draw Top of Front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The side front top: P0 is the midpoint of FUDartPoint and FArmDepth raised to
        ' FUDartPoint's height, P1 is halfway from there to FArmDepth, and P2 is a quarter along
        ' the arc at negative length for the second arc's middle.
        LocateMid(FUDartPoint, FArmDepth, P0)
        P0.Y = FUDartPoint.Y
        LocateMid(P0, FArmDepth, P1)
        LocatePtArc(P1, P0, FUDartPoint, -(1 / 4), P2)
        AddArcBP(FUDartPoint, P0, P1)
        AddArcBP(FArmDepth, P2, P1)

        AddLineBP(FArmDepth, FSideWaist)
        FilledCircleMarking(FSideWaist)
        ' Corset6Back reads this length when it sizes its side pieces.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        ' The side front seam is cut at the center front seam length along FUDartPoint to
        ' FWaistLeftDt, so both seams are equal.
        Locate(FUDartPoint, FWaistLeftDt, LegLength, P0)
        AddLineBP(P0, FUDartPoint)


        CircleMarking(P0)
        dpP0.X = P0.X - (1 / 4)
        dpP0.Y = P0.Y
        dpP1.X = FSideWaist.X - 1
        dpP1.Y = P0.Y + (1 / 2)
        ' The lower edge runs from the side waist to a point 1 past it and half above P0, then an
        ' arc joins it to P0.
        AddLineBP(FSideWaist, dpP1)


        AddArcBP(P0, dpP0, dpP1)

        dpP0.X = FArmDepth.X + 3
        dpP0.Y = FArmDepth.Y - 2

        dpP1.X = dpP0.X
        dpP1.Y = FSideWaist.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1 + (1 / 2)
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)


        'Draw Bottom of Front
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)


        '--- Front Center Hem ---
        DrawCF(CfNeckPt, CfHem)
        '===Added to set CF Line to be a Mirror Line
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            '--- Hemline Facing ---
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)

        End If


        ' Its top runs from the CF neck to half of FUDartPoint's x.
        dpP0.X = (FUDartPoint.X / 2)
        dpP0.Y = CfNeckPt.Y

        AddLineBP(CfNeckPt, dpP0)

        ' P0 is recomputed with the same steps as above because P0 was reused for the side front's
        ' curves.
        Locate(FWaistRightDt, FUDartPoint, -(udtSetting.CfWaistDepth * 0.75), P0)
        P0.X = P0.X - (1 / 2)
        AddLineBP(P0, dpP0)

        dpP0.X = CfHem.X - (1 / 4)
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, P0)

        dpP0.X = -2
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Busk Pocket"
        DrawText(dpP0, 102)


        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        dpP0.X = -4
        dpP0.Y = 0
        SeparatePieces(100, dpP0)

        ' The side front moves by -4 and the busk pocket by +6; the center front stays.
        dpP0.X = 6
        dpP0.Y = 0
        SeparatePieces(102, dpP0)

    End Sub
    ' ===================================================
    Friend Sub Corset6Back()
        'Draw Bodice Back

        GetChest(FChest, BChest)
        ' Drafts the sixth corset's back in three pieces: back (104) from CB to a seam from the
        ' strap end down to BWaistLeftDt, side back (105) between that seam and BWaistRightDt, and
        ' side (106) out to the side seam. Both side pieces get a shaped lower section built from
        ' P1 to P7, and the strap is drawn and moved with a y offset.
        GetWaist(FWaist, BWaist)

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtSetting.CfLength

        CbHem.X = CbNeckPt.X
        CbHem.Y = 0

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = -1

        dpP0.X = CbHem.X + (1 / 4)
        dpP0.Y = CbHem.Y
        ' BSideWaist is both input and output, so the guess one unit below the waist only shapes
        ' the arc.
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)

        LocatePtArc(BSideWaist, dpP0, CbHem, 1 / 4, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 1 / 4, -gdRAngle, BArmDepth)
        ' The back side seam takes the length the last front draft stored.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        dpP0.X = CbNeckPt.X
        dpP0.Y = BArmDepth.Y
        LegLength = LINELENGTH(dpP0, BArmDepth)


        Dim BArmCenterDp As Point2d
        ' The strap anchor sits a third of the CB-to-arm-depth width from CB, rather than half as
        ' in the other backs.
        BArmCenterDp.X = CbNeckPt.X + (LegLength / 3)
        BArmCenterDp.Y = CbNeckPt.Y + 1

        Dim BStrapPoint2d As Point2d
        BStrapPoint2d.X = BArmCenterDp.X + 2
        BStrapPoint2d.Y = BArmCenterDp.Y - (1 / 2)
        Locate(BArmCenterDp, BStrapPoint2d, 2, BStrapPoint2d)


        Dim CenterBackAdj As Integer
        Dim InitOfs As Double
        Dim WaistOfs As Double

        ' InitOfs is three quarters of FWaist minus 2, the share Corset6Front leaves for the back,
        ' e.g. FWaist 10 gives 6 and WaistOfs = BWaist + 6.
        InitOfs = ((FWaist - 2) * (3 / 4))
        WaistOfs = BWaist + InitOfs
        ' The back's lower seam end is 2 in from CB on the waistline.
        BWaistLeftDt.X = CbHem.X + 2
        BWaistLeftDt.Y = 0

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        CbNeckPt.X = CbNeckPt.X + CenterBackAdj
        CbHem.X = CbHem.X + CenterBackAdj
        AddLineBP(CbNeckPt, CbHem)

        'add grainline
        dpP0.X = CbNeckPt.X + 1
        dpP0.Y = CbNeckPt.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = CbHem.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = CbNeckPt.X + (1 / 4)
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, BArmCenterDp)

        'Add Waist line
        dpP0.X = CbHem.X
        ' The back's lower edge drops CbWaistDepth at CB, then an arc runs to a point 1 past
        ' BWaistLeftDt and half above that depth.
        dpP0.Y = CbHem.Y - udtSetting.CbWaistDepth
        AddLineBP(CbHem, dpP0)

        dpP1.X = CbHem.X + (1 / 4)
        dpP1.Y = CbHem.Y - udtSetting.CbWaistDepth
        dpP2.X = BWaistLeftDt.X + 1
        dpP2.Y = dpP1.Y + (1 / 2)
        AddArcBP(dpP0, dpP1, dpP2)


        AddLineBP(BStrapPoint2d, BWaistLeftDt)

        AddLineBP(BWaistLeftDt, dpP2)

        RectangleMarking(BWaistLeftDt)


        '--- Draw Strap Line ---
        AddLineBP(BArmCenterDp, BStrapPoint2d)
        CircleMarking(BArmCenterDp)
        RectangleMarking(BStrapPoint2d)

        'Add title
        dpP0.X = CbNeckPt.X + 1
        dpP0.Y = CbNeckPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'Draw Side Back
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        Locate(BArmDepth, BSideWaist, (1 / 4), LArmMid)
        LinePt(BArmDepth, LArmMid, (1 / 4), -gdRAngle, LArmMid)
        ' P0 is the midpoint of the armhole arc from the strap end through LArmMid to BArmDepth
        ' and splits the armhole between the side back and the side.
        LocateMidArc(BStrapPoint2d, LArmMid, BArmDepth, P0)

        dpP0.X = P0.X - (1 / 4)
        dpP0.Y = P0.Y + (1 / 8)
        AddArcBP(BStrapPoint2d, dpP0, P0)

        dpP0.X = BWaistLeftDt.X + (1 / 4)
        dpP0.Y = BWaistLeftDt.Y

        ' BSideWaist is found again, at length WaistOfs along the arc from CbHem through
        ' BWaistLeftDt, so the waist from CB includes the front's three-quarter share.
        LocatePtArc(CbHem, BWaistLeftDt, BSideWaist, WaistOfs, BSideWaist)


        ' BWaistRightDt is the middle of the waist arc from BWaistLeftDt to the new side waist and
        ' is the side back's lower seam point.
        LocateMidArc(BWaistLeftDt, dpP0, BSideWaist, BWaistRightDt)


        AddLineBP(BWaistLeftDt, BStrapPoint2d)

        RectangleMarking(BWaistLeftDt)

        AddLineBP(BWaistRightDt, P0)
        FilledRectangleMarking(BWaistRightDt)

        LegLength = LINELENGTH(BWaistLeftDt, BWaistRightDt)
        Dim CPLeng As Double
        ' The side back's waist width is saved because BWaistRightDt is moved for the side piece
        ' below.
        CPLeng = LegLength

        ' Lower left of the side back: P1 is 0.75 CbWaistDepth past BWaistLeftDt on the line from
        ' the strap end and a quarter right; P3 is a third of the waist in; P2 is a third across
        ' from P1 turned with LinePt at -gdRAngle.
        Locate(BWaistLeftDt, BStrapPoint2d, -((udtSetting.CbWaistDepth) * (0.75)), P1)
        P1.X = P1.X + (1 / 4)

        Locate(BWaistLeftDt, BWaistRightDt, LegLength * 0.33, P3)
        Locate(P1, BWaistLeftDt, LegLength * 0.33, P2)
        LinePt(P1, P2, LegLength * 0.33, -gdRAngle, P2)
        AddLineBP(BWaistLeftDt, P1)
        AddLineBP(P3, P2)
        LocateMid(P1, P2, P7)
        dpP0.X = P7.X
        dpP0.Y = P7.Y - (1 / 2)
        AddArcBP(P2, dpP0, P1)

        '--- Rt side ---
        Locate(BWaistRightDt, P0, -((udtSetting.CbWaistDepth) * (0.75)), P4)
        P4.X = P4.X + (1 / 4)

        Locate(BWaistRightDt, BWaistLeftDt, LegLength * 0.33, P6)
        Locate(P4, BWaistRightDt, LegLength * 0.33, P5)
        LinePt(P4, P5, LegLength * 0.33, gdRAngle, P5)
        AddLineBP(BWaistRightDt, P4)
        AddLineBP(P5, P6)
        LocateMid(P4, P5, P7)
        dpP0.X = P7.X
        dpP0.Y = P7.Y - (1 / 2)
        AddArcBP(P4, dpP0, P5)

        ' P2 and P5 are pulled to half of the P1–P2 length either side of their midpoint P7, then
        ' joined to P3 and P6 and capped by an arc half a unit below P7.
        LocateMid(P2, P5, P7)
        LegLength = LINELENGTH(P1, P2)
        Locate(P7, P2, LegLength / 2, P2)
        Locate(P7, P5, LegLength / 2, P5)

        AddLineBP(P3, P2)
        AddLineBP(P6, P5)

        dpP0.X = P7.X
        dpP0.Y = P7.Y - (1 / 2)
        AddArcBP(P2, dpP0, P5)

        dpP0.X = BWaistRightDt.X - 1
        dpP0.Y = CbNeckPt.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = CbHem.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BWaistRightDt.X - 2
        dpP0.Y = CbNeckPt.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)


        'Draw Side Side Back
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)

        AddArcBP(BArmDepth, LArmMid, P0)

        dpP0.X = BWaistLeftDt.X + (1 / 4)
        dpP0.Y = BWaistLeftDt.Y

        ' For the side piece the side waist is reset to gdFSideseamLength from BArmDepth, and
        ' BWaistRightDt is set CPLeng from it, so its waist width equals the side back's.
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)

        Locate(BSideWaist, BWaistRightDt, CPLeng, BWaistRightDt)

        AddLineBP(BArmDepth, BSideWaist)
        FilledCircleMarking(BSideWaist)

        AddLineBP(BWaistRightDt, P0)

        FilledRectangleMarking(BWaistRightDt)

        LegLength = LINELENGTH(BSideWaist, BWaistRightDt)


        ' The side piece's lower corners drop 0.75 CbWaistDepth and move 1 toward the side; its
        ' inner points sit at a third of the waist and 0.3 of the lower edge.
        P1.X = BSideWaist.X - 1
        P1.Y = BSideWaist.Y - (udtSetting.CbWaistDepth * 0.75)

        P4.X = BWaistRightDt.X - 1
        P4.Y = BWaistRightDt.Y - (udtSetting.CbWaistDepth * 0.75)

        Locate(BSideWaist, BWaistRightDt, LegLength * 0.33, P3)

        Locate(P1, P4, LegLength * 0.3, P2)
        AddLineBP(BSideWaist, P1)
        Locate(P2, P3, 1 / 4, P2)
        AddLineBP(P3, P2)
        LocateMid(P1, P2, P7)
        dpP0.X = P7.X
        dpP0.Y = P7.Y - (1 / 2)
        AddArcBP(P2, dpP0, P1)

        Locate(BWaistRightDt, BSideWaist, LegLength * 0.33, P6)
        Locate(P4, P1, LegLength * 0.3, P5)
        Locate(P4, BWaistRightDt, (1 / 4), P4)
        AddLineBP(BWaistRightDt, P4)

        AddLineBP(P5, P6)
        LocateMid(P4, P5, P7)
        dpP0.X = P7.X
        dpP0.Y = P7.Y - (1 / 2)
        AddArcBP(P4, dpP0, P5)

        ' As for the side back, the inner points are pulled to half of P1–P2 about their midpoint
        ' and capped by an arc.
        LocateMid(P2, P5, P7)

        LegLength = LINELENGTH(P1, P2)
        Locate(P7, P2, LegLength / 2, P2)
        Locate(P7, P5, LegLength / 2, P5)

        AddLineBP(P3, P2)
        AddLineBP(P6, P5)

        dpP0.X = P7.X
        dpP0.Y = P7.Y - (1 / 2)
        AddArcBP(P2, dpP0, P5)


        dpP0.X = BWaistRightDt.X + 1
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = CbHem.Y + 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = BWaistRightDt.X + 1
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side"
        DrawText(dpP0, 106)

        '--- Add Strap ---
        CorsetStrap()

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)

        dpP0.X = -16
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -12
        dpP0.Y = 0
        SeparatePieces(105, dpP0)

        dpP0.X = -8
        dpP0.Y = 0
        SeparatePieces(106, dpP0)

        ' The strap layer moves by -(gdBodyWidth + 20) across and twice CbWaistDepth down, e.g.
        ' CbWaistDepth 1.5 gives -3.
        dpP0.X = -(gdBodyWidth + 20)
        dpP0.Y = -udtSetting.CbWaistDepth * 2

        SeparatePieces(107, dpP0)

    End Sub
    ''' <summary>
    ''' Front for the fifth corset with a side bust dart: the front on layer 100 keeps the shoulder,
    ''' armhole top and waist dart edge, and the side front on 102 takes the armhole bottom and side
    ''' seam after those points are swung about FUDartPoint by the side dart angle. Exceptions go to
    ''' GeneralError with this method's name.
    ''' </summary>
    Friend Sub Corset5Front()

        Try

            ' New Sub created to handle the difference in Bust dart positioning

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

            ' ANGLES AT SIDE OF FRONT
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Overrides the arm depth height that CalcSheathSideBustDart left, using half of
            ' udtMeas.Cb minus Armdrop.
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' FWDart is half the hip excess over the waist, and the side waist sits that far
            ' beyond FWaist; FHip 12 and FWaist 9 give 1.5 and x = -10.5, with dart legs 0.75
            ' either side of FUDartPoint.
            FWDart = (FHip - FWaist) / 2
            FSideWaist.X = -(FWaist + FWDart)

            CfWaistPt.Y = 0

            CfWaistPt.Y = -udtSetting.CfWaistDepth

            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = FrontFinLength

            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = FrontFinLength

            CalcNeckline()

            'AdjustBust Neckline Calc
            CalcNeckShoulderPoints(BustAdj)

            ' CInt rounds the depth to a whole number with banker's rounding, e.g. FrontFinLength
            ' 0 and CfWaistDepth 1.5 or 2.5 both pass -2.
            CorsetOffShoulderFrontNeckline(BustAdj, NeckPt, ShoulderPt, CInt(FrontFinLength - udtSetting.CfWaistDepth))

            Dim FWidth As Double
            Dim HalfChest As Double
            ' The armhole top sits half the front width plus design ease, less a quarter, plus
            ' FChestWidth across, and halfway between Depth and udtMeas.Cf high; Cf 15 and Depth 8
            ' give 11.5 plus FChestLevel minus Armdrop.
            FWidth = (udtMeas.FWidth / 2) + gdDesignEase
            HalfChest = FWidth - (1 / 4) + udtSetting.FChestWidth
            ArmscyeTop.X = -HalfChest
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop


            Locate(ShoulderPt, ArmscyeTop, 1 / 4, UArmMid)


            UArmMid.Y = UArmMid.Y - 0.05

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - (1 / 4)

            ' The shoulder length is stored globally.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            '=== MUST BE DONE HERE BEFORE DRAWING LINES OR ARMHOLES
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos

            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' PUT THE POINTS ALL ON THE SAME ARMHOLES ETC
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' ArmscyeBottom starts from ArmscyeTop; it, LArmMid and FArmDepth are each re-placed
            ' with LinePt from FUDartPoint at their own distance and SideDartAngle, so each keeps
            ' its distance from the dart point while moving to the side front.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' The side front's dart leg ends one unit below the waistline, the front's on it.
            WaistRightDart.Y = 0
            WaistLeftDart.Y = -1

            ' The shoulder arc's middle point is a quarter from ShoulderPt toward gdpFShldPt,
            ' raised by 1/20.
            Locate(ShoulderPt, gdpFShldPt, 1 / 4, P2)
            P2.Y = P2.Y + (1 / 20)
            AddArcBP(NeckPt, P2, ShoulderPt)

            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            ' The front armhole runs from the shoulder to FUDartPoint, with its middle point 2
            ' from the dart point toward ArmscyeTop.
            AddArcBP(ShoulderPt, P0, FUDartPoint)

            AddLineBP(WaistRightDart, FUDartPoint)

            dpP0.X = WaistRightDart.X
            dpP0.Y = WaistRightDart.Y - (1 / 4)
            AddArcBP(WaistRightDart, dpP0, CfWaistPt)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            FSideWaist.Y = FrontFinLength
            '--- Draw Arm Bottom ---
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            ' The armhole bottom's arc length is stored globally.
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)

            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)

            ' The side front's dart tip is rounded: straight runs 2 from FUDartPoint on each edge
            ' are joined by an arc through a point 1.75 along the lower edge.
            AddArcBP(P0, P2, P1)

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = FSideWaist.X + (1 / 4)
            dpP0.Y = FSideWaist.Y + (1 / 20)
            AddArcBP(WaistLeftDart, dpP0, FSideWaist)

            '--- Add Grainline ---
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1

            dpP1.X = dpP0.X
            dpP1.Y = FSideWaist.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)


            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            dpP0.X = -3
            dpP0.Y = 0
            ' Only the side front moves, by -3.
            SeparatePieces(102, dpP0)


        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Back for the fifth corset: a back on layer 104 from CB to a dart from BUDartPoint, and a
    ''' side back on 105 from that dart to the side seam, whose arm depth CalcBackArmDepth matches
    ''' to the front's side seam length. Armhole lengths are stored globally and both pieces are
    ''' moved.
    ''' </summary>
    Friend Sub Corset5Back()

        ' Separate Back and Side Back patterns

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BackFinLength = 0

        Depth = udtMeas.Cb / 2

        ' Adjustment to allow for wider back waist
        'Seam is at similar area
        Dim UpBackDart As Double
        ' UpBackDart is half of BHip minus BWaist; BHip 10 and BWaist 8 give 1, widening the waist
        ' at the side by 1 and opening the dart 0.5 either side of BUDartPoint.
        UpBackDart = (BHip - BWaist) / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth 'Back Height Unchanged

        BSideWaist.X = -(gdBodyWidth - (BWaist + UpBackDart))
        BSideWaist.Y = 0

        WaistLeftDart.X = BUDartPoint.X - (UpBackDart / 2)
        WaistLeftDart.Y = 0

        WaistRightDart.X = BUDartPoint.X + (UpBackDart / 2)
        WaistRightDart.Y = 0

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The shoulder darts are computed before the off-shoulder neckline is drawn.
        CalcBackShoulderDarts()
        CorsetOffShoulderBackNeckline(NeckPt, ShoulderPt, BackFinLength)

        ' Added to compensate for Neckwidth
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The armhole guides hang from gdpBShldPt: UArmMid 4 below it and ArmscyeTop 5.5 below,
        ' with BChestLevel and Armdrop applied to both.
        UArmMid.X = (gdpBShldPt.X - (1 / 2)) + udtSetting.BChestWidth
        UArmMid.Y = gdpBShldPt.Y - 4 + udtSetting.BChestLevel - udtSetting.Armdrop

        ArmscyeTop.X = UArmMid.X - (1 / 100)
        ArmscyeTop.Y = gdpBShldPt.Y - (5 + (1 / 2)) + udtSetting.BChestLevel - udtSetting.Armdrop

        AddLineBP(ShoulderPt, NeckPt)

        dpP1.X = ArmscyeTop.X - (1 / 4)
        dpP1.Y = ArmscyeTop.Y - (1 / 10)
        ' dpP1 is both input and output: the guess beside ArmscyeTop only shapes the arc and is
        ' replaced by the point a quarter along it.
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, (1 / 4), dpP1)
        AddArcBP(ShoulderPt, dpP1, BUDartPoint)


        AddLineBP(BUDartPoint, WaistLeftDart)

        dpP0.X = -gdBodyWidth
        dpP0.Y = WaistLeftDart.Y
        AddLineBP(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' CalcBackArmDepth receives gdFSideseamLength, so the front draft must have run.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        dpP1.X = UArmMid.X
        dpP1.Y = UArmMid.Y - 1

        AddLineBP(dpP1, ArmscyeTop)
        gdBArmLine = LINELENGTH(dpP1, ArmscyeTop)
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - (1 / 4)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' Adds the new bottom arc length to whatever gdBArmTop holds at this point.
        gdBArmLength = gdBArmTop + gdBArmBot

        AddLineBP(BUDartPoint, WaistRightDart)

        dpP0.X = UArmMid.X
        dpP0.Y = UArmMid.Y - 1

        dpP1.X = UArmMid.X - (1 / 4)
        dpP1.Y = UArmMid.Y - 1.1

        AddArcBP(dpP0, dpP1, BUDartPoint)

        AddLineBP(WaistRightDart, BSideWaist)

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - (1 / 2)
        dpP1.X = dpP0.X
        dpP1.Y = BSideWaist.Y + (1 / 2)
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Front/Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' The side back moves by -6 and the back by a further -6 (-12 in all); both offsets are
        ' stored.
        dpP0.X = -6
        dpP0.Y = 0

        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 6
        dpP0.Y = 0

        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X


    End Sub
    ''' <summary>
    ''' Single-piece stay on layer 100 with the side seam at x = 0: the front extends to +x at
    ''' FChest and FWaist, the back to -x at BChest and BWaist, and the side seam is only marked.
    ''' After seaming, AlignPieces moves the piece so its CF line lands on the y axis.
    ''' </summary>
    Friend Sub RenaissanceStay()

        'Cf closes at 2 inches below waist
        'Cf length as below most waists.
        'Take from side seam
        'Waist Belt at waist
        'Ref. Utopia Stay circa 16th century, Antwerp
        'V&A Museum

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        FArmDepth.X = 0
        FArmDepth.Y = udtSetting.CfLength - 2
        FSideWaist.X = 0
        FSideWaist.Y = 0

        CfNeckPt.X = FChest
        CfNeckPt.Y = udtSetting.CfLength
        CbNeckPt.X = -BChest
        ' The back top sits one unit below the front top.
        CbNeckPt.Y = CfNeckPt.Y - 1

        CfHem.X = FWaist
        CfHem.Y = 0
        CbHem.X = -(BWaist)
        CbHem.Y = 0

        'Add Front Lines
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' CfHem is re-placed along the line to CfNeckPt using the negative CfWaistDepth, and the
        ' closure line and hem arcs use the moved point.
        Locate(CfHem, CfNeckPt, -udtSetting.CfWaistDepth, CfHem)

        'Direct Create points for Front1
        Select Case udtStyle.UClosure
            ' Only UClosure 17 makes the CF an outline edge; otherwise it is a marking, with
            ' SeamAll extensions at both ends.
            Case 17
                AddLineBP(CfNeckPt, CfHem)

            Case Else
                'Otherwise make the center front line for marking only.
                DrawMarkings(CfNeckPt, CfHem)
                If udtSetting.SeamAll > 0 Then
                    '--- Neckline Facing ---
                    Locate(CfNeckPt, CfHem, -udtSetting.SeamAll, dpP0)
                    '--- Hemline Facing ---
                    Locate(CfHem, CfNeckPt, -udtSetting.SeamAll, dpP1)

                    DrawMarkings(CfNeckPt, dpP0)
                    DrawMarkings(CfHem, dpP1)

                End If

        End Select


        ' The front top is two arcs meeting at the midpoint of FArmDepth and CfNeckPt, each with
        ' its middle point a quarter in at its own end.
        LocateMid(FArmDepth, CfNeckPt, P0)
        dpP0.X = FArmDepth.X + (1 / 4)
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P0)

        dpP0.X = CfNeckPt.X - (1 / 4)
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, P0)


        ' The front hem repeats this between the side waist and CfHem.
        LocateMid(FSideWaist, CfHem, P0)
        dpP0.X = FSideWaist.X + (1 / 4)
        dpP0.Y = FSideWaist.Y
        AddArcBP(FSideWaist, dpP0, P0)

        dpP0.X = CfHem.X - (1 / 4)
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, P0)


        ' The side seam is only a marking, since front and back form one piece.
        DrawMarkings(FArmDepth, FSideWaist)


        ' The back top mirrors the front with quarter offsets toward -x.
        LocateMid(FArmDepth, CbNeckPt, P1)
        dpP0.X = FArmDepth.X - (1 / 4)
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P1)

        dpP0.X = CbNeckPt.X + (1 / 4)
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, P1)

        '--- Initial Back CenterBack Point 1inch
        '    Behind CB Neck and add for Rnd
        'Cb closes with pocket
        'And ties in place under Cb closure at waistline

        Locate(CbHem, CbNeckPt, -1#, CbHem)

        ' Only BClosure 16 makes the CB an outline edge; otherwise it is a marking with SeamAll
        ' extensions.
        Select Case udtStyle.BClosure
            Case 16
                AddLineBP(CbNeckPt, CbHem)

            Case Else
                DrawMarkings(CbNeckPt, CbHem)
                If udtSetting.SeamAll > 0 Then
                    Locate(CbNeckPt, CbHem, -udtSetting.SeamAll, dpP0)
                    Locate(CbHem, CbNeckPt, -udtSetting.SeamAll, dpP1)
                    DrawMarkings(CbNeckPt, dpP0)
                    DrawMarkings(CbHem, dpP1)


                End If

        End Select

        'Add Hem Curve
        dpP0.X = FSideWaist.X - (1 / 4)
        dpP0.Y = FSideWaist.Y
        ' The back hem is one arc from the side waist, middle point a quarter toward the back, to
        ' CbHem.
        AddArcBP(FSideWaist, dpP0, CbHem)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf
        dpP1.X = 0
        dpP1.Y = 0

        ' AlignPieces receives the CF neck and hem and targets (0, udtMeas.Cf) and (0, 0).
        AlignPieces(100, CfNeckPt, CfHem, dpP0, dpP1)

        dpP0.X = -3
        dpP0.Y = 6
        gsPieceName = "Renaissance Stay"
        DrawStyleText(dpP0, 100)


    End Sub
    ''' <summary>
    ''' Same stay as RenaissanceStay, but the back hem is split into fifths with three tabs and the
    ''' front hem has one tab beside the side seam.
    ''' </summary>
    Friend Sub TabbedRenaissanceStay()

        'Cf closes at 2 inches below waist
        'Cf length as below most waists.
        'Take from side seam
        'Waist Belt at waist
        'Ref. Utopia Stay circa 16th century, Antwerp
        'V&A Museum

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        FArmDepth.X = 0
        FArmDepth.Y = udtSetting.CfLength - 2
        FSideWaist.X = 0
        FSideWaist.Y = 0

        CfNeckPt.X = FChest
        CfNeckPt.Y = udtSetting.CfLength
        CbNeckPt.X = -BChest
        CbNeckPt.Y = CfNeckPt.Y - 1

        CfHem.X = FWaist
        CfHem.Y = 0
        CbHem.X = -(BWaist)
        CbHem.Y = 0

        'Add Front Lines
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Locate(CfHem, CfNeckPt, -udtSetting.CfWaistDepth, CfHem)

        'Direct Create points for Front1
        Select Case udtStyle.UClosure
            Case 17
                AddLineBP(CfNeckPt, CfHem)

            Case Else
                'Otherwise make the center front line for marking only.
                DrawMarkings(CfNeckPt, CfHem)
                If udtSetting.SeamAll > 0 Then
                    '--- Neckline Facing ---
                    Locate(CfNeckPt, CfHem, -udtSetting.SeamAll, dpP0)
                    '--- Hemline Facing ---
                    Locate(CfHem, CfNeckPt, -udtSetting.SeamAll, dpP1)

                    DrawMarkings(CfNeckPt, dpP0)
                    DrawMarkings(CfHem, dpP1)

                End If
        End Select

        LocateMid(FArmDepth, CfNeckPt, P0)
        dpP0.X = FArmDepth.X + (1 / 4)
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P0)

        dpP0.X = CfNeckPt.X - (1 / 4)
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, P0)


        LocateMid(FSideWaist, CfHem, P0)
        dpP0.X = FSideWaist.X + (1 / 4)
        dpP0.Y = FSideWaist.Y
        dpP0.X = CfHem.X - (1 / 4)
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, P0)

        DrawMarkings(FArmDepth, FSideWaist)


        LocateMid(FArmDepth, CbNeckPt, P1)
        dpP0.X = FArmDepth.X - (1 / 4)
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P1)

        dpP0.X = CbNeckPt.X + (1 / 4)
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, P1)

        '--- Initial Back CenterBack Point is 1inch
        '    Behind CB Neck and add for Rnd
        'Cb closes with pocket
        'And ties in place under Cb closure at waistline

        Locate(CbHem, CbNeckPt, -1#, CbHem)

        Select Case udtStyle.BClosure
            Case 16
                AddLineBP(CbNeckPt, CbHem)
            Case Else
                DrawMarkings(CbNeckPt, CbHem)
                If udtSetting.SeamAll > 0 Then
                    Locate(CbNeckPt, CbHem, -udtSetting.SeamAll, dpP0)
                    Locate(CbHem, CbNeckPt, -udtSetting.SeamAll, dpP1)
                    DrawMarkings(CbNeckPt, dpP0)
                    DrawMarkings(CbHem, dpP1)

                End If
        End Select

        'Add Hem Curve
        dpP0.X = FSideWaist.X - (1 / 4)
        dpP0.Y = FSideWaist.Y

        ' LegLength is the back hem arc length, from the side waist through a point a quarter
        ' toward the back to CbHem.
        LegLength = LENGTHOFARC(FSideWaist, dpP0, CbHem)
        dpP1.X = FSideWaist.X + (1 / 4)
        dpP1.Y = FSideWaist.Y


        ' P6 and P7 are taken one and two fifths of that length along the front hem arc from the
        ' side waist toward P0.
        LocatePtArc(FSideWaist, dpP1, P0, LegLength * (1 / 5), P6)
        LocatePtArc(FSideWaist, dpP1, P0, LegLength * (2 / 5), P7)

        ' P2 to P5 are taken at one to four fifths along the back hem arc from CbHem, e.g. an arc
        ' of 10 gives 2, 4, 6 and 8.
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * (1 / 5), P2)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * (2 / 5), P3)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * (3 / 5), P4)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * (4 / 5), P5)


        ' From here LegLength is one fifth of the arc and is used as the tab depth.
        LegLength = LegLength * (1 / 5)


        '--- P1 - P5 created to draw dimensions of the Tab
        Locate(CbHem, CbNeckPt, -LegLength, P1)
        Select Case udtStyle.BClosure
            Case 16
                AddLineBP(CbHem, P1)

            Case Else
                Locate(P1, CbHem, -udtSetting.SeamAll, dpP1)
                'Create a Marking line
                DrawMarkings(CbHem, P1)
                'Create a Seam line if Seam Allowances exist
                If udtSetting.SeamAll > 0 Then DrawMarkings(CbHem, dpP1)

        End Select


        ' The tabs hang between CbHem and P2, between P3 and P4, and between P5 and the side; P2
        ' to P3 and P4 to P5 stay on the hem as gaps.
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


        ' P1 is reused: it is one tab depth past the side waist on the side line and closes the
        ' last back tab from P5a.
        Locate(FSideWaist, FArmDepth, -LegLength, P1)
        AddLineBP(FSideWaist, P1)
        AddLineBP(P1, P5a)
        ' The front tab drops straight down one tab depth from P6 and P7, and P0 to P7 closes the
        ' front hem.
        P1.X = P6.X : P1.Y = P6.Y - LegLength
        AddLineBP(P6, P1)
        P2.X = P7.X : P2.Y = P1.Y
        AddLineBP(P7, P2)

        AddLineBP(P2, P1)
        AddLineBP(P0, P7)


        '--- Add Hem Curve
        dpP0.X = FSideWaist.X + (1 / 4)
        dpP0.Y = FSideWaist.Y
        AddArcBP(FSideWaist, dpP0, P6)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf
        dpP1.X = 0
        dpP1.Y = 0

        AlignPieces(100, CfNeckPt, CfHem, dpP0, dpP1)

        dpP0.X = -3
        dpP0.Y = 6
        gsPieceName = "Renaissance Stay"
        DrawStyleText(dpP0, 100)


    End Sub
    ''' <summary>
    ''' Drafts a waist cincher front in three straight-edged pieces: front (100), front center panel
    ''' (102) and side front (103), split by a dart under FUDartPoint and a second shortened dart 3
    ''' toward the side; it ends by calling CorsetStraightBack, so one call drafts both halves.
    ''' Exceptions go to GeneralError with this method's name.
    ''' </summary>
    Friend Sub WaistCincher()
        Try

            Dim a, b, c, d, e, n, o As Point2d

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' The lower dart point is half the hip depth below the waist, and the fin line sits
            ' FinLength below it.
            FLDartPoint.Y = -(udtSetting.HipDepth / 2)
            FrontFinLength = -udtSetting.FinLength

            ' The shared style setting is changed to one front torso dart.
            udtStyle.NumFTorsoDarts = 1
            Depth = udtMeas.Cb / 2

            FWDart = GetFrontDartWidth(FWaist, FHip)

            ' The dart width is half of GetFrontDartWidth, split equally about FUDartPoint, e.g. 4
            ' becomes 2 with legs 1 either side.
            FWDart = FWDart / 2
            ' a, b, c and d receive side dart points; FSideWaist.X and FArmDepth.Y from this call
            ' are replaced just below.
            CalcSheathSideBustDart(a, b, FSideWaist, FArmDepth, c, d)
            CalcAngle(FUDartPoint, a, b)

            ' **** Begin Front Draft ***************
            FSideWaist.X = -(FHip - 1.5)
            FArmDepth.Y = FUDartPoint.Y - 3

            ' ** Set up front Guidelines
            Depth = udtMeas.Cb / 2


            Dim RtDartPnt, LtDartPnt, CntrDartPnt As Point2d
            RtDartPnt.X = FUDartPoint.X + (FWDart / 2)
            RtDartPnt.Y = 0
            LtDartPnt.X = FUDartPoint.X - (FWDart / 2)
            LtDartPnt.Y = 0
            Dim ShrtLtDart, ShrtRtDart As Point2d
            ' The shortened dart sits 3 further toward the side than the main dart, with the same
            ' width.
            ShrtLtDart.X = FUDartPoint.X - 3 - (FWDart / 2)
            ShrtLtDart.Y = 0
            ShrtRtDart.X = FUDartPoint.X - 3 + (FWDart / 2)
            ShrtRtDart.Y = 0

            e.X = FUDartPoint.X - 3
            e.Y = FUDartPoint.Y
            n.X = e.X
            n.Y = FrontFinLength
            CntrDartPnt.X = -FHip
            CntrDartPnt.Y = FrontFinLength
            'This code draws side sideguideline
            FUDartPoint.Y = FArmDepth.Y

            e.Y = FUDartPoint.Y
            dpP0.X = 0 : dpP0.Y = FArmDepth.Y
            dpP1.X = 0 : dpP1.Y = FrontFinLength
            ' The front is drawn as a workbox: a CF line from arm depth to the fin, a top to the
            ' dart point, the dart leg to FLDartPoint and a bottom 3 below the fin.
            AddLineBP(dpP0, dpP1)
            ' This code build the center front workbox
            dpP0.X = 0 : dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, FUDartPoint)

            AddLineBP(FUDartPoint, RtDartPnt)
            AddLineBP(RtDartPnt, FLDartPoint)
            dpP1.X = FLDartPoint.X : dpP1.Y = FrontFinLength - 3
            AddLineBP(FLDartPoint, dpP1)

            'This code draws the sideguide and the fin Bottom
            dpP0.X = 0 : dpP0.Y = FrontFinLength
            dpP1.X = FLDartPoint.X : dpP1.Y = FrontFinLength - 3
            AddLineBP(dpP0, dpP1)

            ' This code draws the lines for the shortened center panel
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The center panel uses the dart's other leg and the shortened dart's right leg, with
            ' its bottom 1.5 below the fin under e.
            AddLineBP(LtDartPnt, FUDartPoint)

            dpP0.X = LtDartPnt.X - (1 / 2) : dpP0.Y = FArmDepth.Y
            dpP1.X = LtDartPnt.X - (1 / 2) : dpP1.Y = FrontFinLength + 3

            DrawGrainline(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = o.Y
            dpP1.X = o.X - 15
            dpP1.Y = o.Y

            AddLineBP(FUDartPoint, e)
            AddLineBP(e, ShrtRtDart)
            AddLineBP(LtDartPnt, FLDartPoint)
            dpP1.X = FLDartPoint.X : dpP1.Y = FrontFinLength - 3
            AddLineBP(FLDartPoint, dpP1)

            dpP0.X = e.X
            dpP1.Y = FrontFinLength - 3
            AddLineBP(ShrtRtDart, n)
            dpP1.X = n.X : dpP1.Y = n.Y - (1 + (1 / 2))
            AddLineBP(n, dpP1)
            dpP0.X = FLDartPoint.X : dpP0.Y = FrontFinLength - 3
            dpP1.X = n.X : dpP1.Y = n.Y - (1 + (1 / 2))


            AddLineBP(dpP0, dpP1)

            ' Add points for the Side Front Work Piece
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)

            ' The side front runs from the arm depth across to e, down the shortened dart's left
            ' leg and out to the side seam.
            AddLineBP(FArmDepth, e)
            AddLineBP(e, ShrtLtDart)
            AddLineBP(ShrtLtDart, n)
            dpP1.X = n.X : dpP1.Y = n.Y - (1 + (1 / 2))
            AddLineBP(n, dpP1)
            AddLineBP(FArmDepth, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = CntrDartPnt.X : dpP0.Y = CntrDartPnt.Y + (1 / 4)
            ' The side seam's lower edge is an arc from the side waist to the hip point on the fin
            ' line, middle point a quarter above it.
            AddArcBP(FSideWaist, dpP0, CntrDartPnt)

            dpP1.X = n.X : dpP1.Y = n.Y - (1 + (1 / 2))
            AddLineBP(CntrDartPnt, dpP1)

            ' Draw Grain Lines

            dpP0.X = ShrtLtDart.X - 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = ShrtLtDart.X - 1
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = ShrtRtDart.X + (1 / 2)
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front Center Panel"
            DrawText(dpP0, 102)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 103)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

            dpP0.X = -4
            dpP0.Y = 0
            ' The center panel moves by -4 and the side front by -9 in all; the front stays.
            SeparatePieces(102, dpP0)

            dpP0.X = dpP0.X - 5
            '1. Separates Side Front from Front
            SeparatePieces(103, dpP0)

            'Create the Straight Sideback Pattern
            CorsetStraightBack()

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the straight back as three workbox pieces, back (104), back center panel (105) and
    ''' side back (106), split by a dart under BUDartPoint and a second dart 3 toward the side, with
    ''' the side seam matched to the front's length.
    ''' </summary>
    Friend Sub CorsetStraightBack()

        'Draw Main Back

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The lower dart point is half the hip depth below the waist and the fin sits FinLength
        ' below it.
        BLDartPoint.Y = -(udtSetting.HipDepth / 2)
        BackFinLength = -udtSetting.FinLength

        ' The shared style setting is changed to one back torso dart.
        udtStyle.NumBTorsoDarts = 1
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        '     * ***** Set Waist Position ************************
        BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
        BSideWaist.Y = 0
        '     *    ********************************************
        '    ' Calculate Back Shoulder Darts

        Dim xBackDart As Double
        Dim WaistLeftDartPt As Point2d
        Dim FsidePt As Point2d

        FsidePt.X = -(gdBodyWidth - BHip)
        FsidePt.Y = BackFinLength

        xBackDart = GetBackDartWidth(BWaist, BHip)
        ' The dart width is half of GetBackDartWidth, and its legs are written into FWaistLeftDt
        ' and FWaistRightDt, replacing any front values there.
        xBackDart = xBackDart / 2
        FWaistLeftDt.X = BUDartPoint.X - (xBackDart / 2)
        FWaistLeftDt.Y = 0
        FWaistRightDt.X = BUDartPoint.X + (xBackDart / 2)
        FWaistRightDt.Y = 0

        ' The second dart sits 3 toward the side with the same width.
        WaistLeftDartPt.X = BUDartPoint.X + 3 - (xBackDart / 2)
        WaistLeftDartPt.Y = 0

        Dim WaistRightDartPt As Point2d
        WaistRightDartPt.X = BUDartPoint.X + 3 + (xBackDart / 2)
        WaistRightDartPt.Y = 0

        'Adjust BArmdepth to be Parallel the the FrontArmdepth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)


        ' The dart point is moved to the arm depth so the top of every piece is level.
        BUDartPoint.Y = BArmDepth.Y

        '- Add center back Dart Define the BCFSide Upper Dart Line --

        Dim uDartB1 As Point2d
        uDartB1.X = BUDartPoint.X + 3
        uDartB1.Y = BUDartPoint.Y

        Dim lDartB1 As Point2d
        lDartB1.X = uDartB1.X
        lDartB1.Y = BackFinLength


        '============
        CalcBackShoulderDarts()

        '==============================================
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UArmMid.X = ShoulderPt.X - (1 / 8)
        UArmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UArmMid.X - (1 / 4) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - (1 / 4)

        '=== Draw Center Back Side 1/2 inch Ext

        dpP0.X = -gdBodyWidth
        ' The back workbox: a CB line from arm depth to the fin, a top to the dart point, the dart
        ' leg down to BLDartPoint and a bottom to 3 below it.
        dpP0.Y = BArmDepth.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)
        ' This code build the center back workbox

        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        dpP1.X = BUDartPoint.X
        dpP1.Y = BArmDepth.Y
        AddLineBP(dpP0, dpP1)
        AddLineBP(BUDartPoint, FWaistLeftDt)
        AddLineBP(FWaistLeftDt, BLDartPoint)
        dpP1.X = BLDartPoint.X : dpP1.Y = BLDartPoint.Y - 3
        AddLineBP(BLDartPoint, dpP1)

        dpP0.X = -gdBodyWidth : dpP0.Y = BackFinLength
        dpP1.X = BLDartPoint.X : dpP1.Y = BLDartPoint.Y - 3
        AddLineBP(dpP0, dpP1)


        '=== Draw Side 1/2 inch Ext

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)


        ' The center panel runs from the first dart's right leg to the second dart's left leg, and
        ' its bottom steps from 3 below the dart point to 1.5 below the fin.
        AddLineBP(BUDartPoint, uDartB1)
        AddLineBP(BUDartPoint, FWaistRightDt)
        AddLineBP(FWaistRightDt, BLDartPoint)

        dpP1.X = BLDartPoint.X : dpP1.Y = BLDartPoint.Y - 3
        AddLineBP(BLDartPoint, dpP1)

        'Draw Grainline
        dpP0.X = FWaistRightDt.X + 1
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = FWaistRightDt.X + 1
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        AddLineBP(uDartB1, WaistLeftDartPt)
        AddLineBP(WaistLeftDartPt, lDartB1)
        dpP1.X = lDartB1.X : dpP1.Y = lDartB1.Y - (1 + (1 / 2))
        AddLineBP(lDartB1, dpP1)

        dpP0.X = BLDartPoint.X : dpP0.Y = BLDartPoint.Y - 3
        dpP1.X = lDartB1.X : dpP1.Y = lDartB1.Y - (1 + (1 / 2))

        AddLineBP(dpP0, dpP1)

        ' Draw the side back upper workbox
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)

        AddLineBP(BArmDepth, uDartB1)
        AddLineBP(uDartB1, WaistRightDartPt)
        AddLineBP(WaistRightDartPt, lDartB1)

        dpP1.X = lDartB1.X : dpP1.Y = lDartB1.Y - (1 + (1 / 2))
        AddLineBP(lDartB1, dpP1)

        AddLineBP(BArmDepth, BSideWaist)

        '= Draw the center panel workbox
        dpP0.X = FsidePt.X : dpP0.Y = FsidePt.Y + (1 / 4)
        ' The side back's lower edge is an arc from the side waist to the hip point on the fin
        ' line, middle point a quarter above it, then a line to the second dart's bottom.
        AddArcBP(BSideWaist, dpP0, FsidePt)
        dpP1.X = lDartB1.X : dpP1.Y = lDartB1.Y - (1 + (1 / 2))
        AddLineBP(FsidePt, dpP1)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 1

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Back Center Panel"
        DrawText(dpP0, 105)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 106)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)

        ' The side back moves by -(FHip + 2), then the center panel and back by a further -5 each,
        ' e.g. FHip 12 gives -14, -19 and -24; two offsets are stored.
        dpP0.X = -(FHip + 2)
        dpP0.Y = 0

        SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 5
        SeparatePieces(105, dpP0)

        dpP0.X = dpP0.X - 5
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X


    End Sub
    ''' <summary>
    ''' Draws the strap on layer 107 at the origin: StrapWidth wide down to y = 5, then an arc
    ''' widening it to StrapWidth + 1 at y = 0; StrapWidth 1 gives a strap 1 wide above and 2 wide
    ''' at the bottom. The caller moves layer 107 afterwards.
    ''' </summary>
    Friend Sub CorsetStrap()
        Dim BackBodyLength As Double

        ' The strap height is fixed at 20 whatever the measurements.
        BackBodyLength = 20

        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        'Draw Back Strap

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(udtSetting.StrapWidth + 1)
        dpP1.Y = 0

        ' The bottom edge gets a circle at its outer end and a rectangle at the origin, like the
        ' two ends of the strap seam on the back.
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        RectangleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = BackBodyLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.StrapWidth
        dpP0.Y = BackBodyLength
        dpP1.X = -udtSetting.StrapWidth
        dpP1.Y = 5
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.StrapWidth
        dpP0.Y = 5
        dpP1.X = -udtSetting.StrapWidth
        dpP1.Y = 4.75
        dpP2.X = -(udtSetting.StrapWidth + 1)
        dpP2.Y = 0

        ' The taper arc runs from the inner edge at y = 5 through a point just below it to the
        ' bottom corner at -(StrapWidth + 1).
        AddArcBP(dpP0, dpP1, dpP2)


        dpP0.X = 0
        dpP0.Y = BackBodyLength
        dpP1.X = -udtSetting.StrapWidth
        dpP1.Y = BackBodyLength
        AddLineBP(dpP0, dpP1)

        ' Triangle markings at both top corners.
        DrawTriangleMarking(dpP0)
        DrawTriangleMarking(dpP1)

        dpP0.X = -1
        dpP0.Y = 2
        gsPieceName = "Strap"
        DrawText(dpP0, 107)

        ' Seamed here, so callers only move layer 107.
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

    End Sub
End Module
