' modWaistlineFacings routines of modWaistlineFacings.vb that 010 also compile (linked).
Imports CADEngineCameo

Partial Module modWaistlineFacings

    ''' <summary>
    ''' Draws a front facing whose waist is a straight line with no turned dart, then a back facing
    ''' built with the same turned-dart steps as PantFacing and PantFacingBack.
    ''' </summary>
    Friend Sub PantNoDartFacing()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' FCwd and BCwd are offset from the side hip X by the front and back grain values; in this
        ' routine FCwd only places the front label, while BCwd is the through point of the back
        ' waist and lower arcs.
        FCwd = FSideHip.X + FGrain
        BCwd = BSideHip.X - BGrain
        FMidHip.X = 0 + udtSetting.FCrotchWidth
        ' FMidHip is rebuilt from the crotch point: one third of the crotch depth plus ease, plus
        ' the front crotch height; e.g. depth 10 and ease 2 give 4 above CrotchPt.Y before that
        ' height is added.
        FMidHip.Y = CrotchPt.Y + (gdCrotchDepth + udtSetting.CrotchEase) / 3 + udtSetting.FCrotchHeight
        AddLineBP(CfWaistPt, FSideWaist)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        ' Two points are found along the side arc: P0 at FacingWidth - 0.25 and P1 at FacingWidth,
        ' e.g. 1.75 and 2 for a width of 2, so P0 can be the through point of the arc that ends at
        ' P1.
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth - 0.25, P0)
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, P1)
        AddArcBP(FSideWaist, P0, P1)
        FMidHip.X = udtSetting.FCrotchWidth
        FMidHip.Y = CrotchPt.Y + (gdCrotchDepth + udtSetting.CrotchEase) / 3 + udtSetting.FCrotchHeight
        ' P0 is reused here as the point FacingWidth from the center-front waist toward FMidHip,
        ' so the center-front edge has the facing's width and the straight line to P1 closes the
        ' lower edge.
        Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, P0)
        AddLineBP(CfWaistPt, P0)
        AddLineBP(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        dpP0.X = FCwd - 0.5
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Front Facing"
        DrawText(dpP0, 129)
        dpP0.X = 0
        dpP0.Y = 8.0
        SeparatePieces(129, dpP0)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' The back dart points overwrite the same RDart1, LDart1 and DartPt1 variables the front
        ' used, so the front piece must be fully drawn before this call.
        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        ' dpP1 sits 0.25 beside the back crotch point and dpP2 and P0 lie at X = -gdBodyWidth,
        ' 0.25 apart in Y at hip height; FindInt returns the crossing of these two short lines as
        ' CrotchInt.
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        ' The back mid-hip point is taken halfway between the body-width edge and CrotchInt,
        ' lowered by a twentieth of the crotch depth (a depth of 10 lowers it 0.5), then shifted
        ' by the back crotch width and height settings.
        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        ' BMidHip is replaced by the point FacingWidth from the center-back waist toward it,
        ' giving the lower end of the center-back facing edge.
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)
        ' The back angle is measured from RDart1 to LDart1 and passed to LinePt without negation,
        ' and is halved when there is a single back torso dart.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, P0)
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, DartAngle, P2)
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y
        ' P0 is both input and result: the turned back side waist is replaced by a point fixed
        ' with BWaist on the waist arc that runs from the center back through the BCwd point.
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        ' P3 lies FacingWidth down the turned side curve; the straight line to P0 forms the
        ' facing's side edge.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        ' The lower edge is an arc from BMidHip through a point FacingWidth below the BCwd waist
        ' point to P3, so it follows the waist arc at the facing's width.
        AddArcBP(BMidHip, dpP1, P3)
        ' The label sits 1.5 inside the body-width edge; with gdBodyWidth = 10 it goes at X =
        ' -8.5.
        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = CbWaistPt.Y - 1.0
        gsPieceName = "Back Facing"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        ' The back facing is separated with an X offset of -4, unlike the front's 0.
        dpP0.X = -4
        dpP0.Y = 8.0
        SeparatePieces(139, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the front facing with its side turned by the dart angle, then the back facing by the
    ''' same steps as PantNoDartFacing's back half.
    ''' </summary>
    Friend Sub PantFacing()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        FCwd = FSideHip.X + FGrain
        BCwd = BSideHip.X - BGrain
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        FMidHip.X = 0 + udtSetting.FCrotchWidth
        FMidHip.Y = CrotchPt.Y + (gdCrotchDepth + udtSetting.CrotchEase) / 3 + udtSetting.FCrotchHeight
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
        ' FMidHip is replaced by the point FacingWidth from the center-front waist toward it,
        ' giving the lower end of the center-front edge.
        Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, FMidHip)
        AddLineBP(FMidHip, CfWaistPt)
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        ' With a single front torso dart only half the angle is turned, e.g. 4 becomes 2.
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)
        dpP1.X = FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)
        ' P3 is found first because the next call overwrites P1, which both calls use as the arc's
        ' through point; swapping them would measure P3 on a different arc.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        ' The new P1, 0.125 short of P3 along the side curve, is the through point for the short
        ' side arc from P0 to P3.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth - 0.125, P1)
        AddArcBP(P0, P1, P3)
        dpP1.X = FCwd
        dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
        ' The lower edge arcs from P3 through a point FacingWidth below the FCwd waist point to
        ' FMidHip, so it follows the waist arc at the facing's width.
        AddArcBP(P3, dpP1, FMidHip)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        dpP0.X = CfWaistPt.X - 2
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Front Facing"
        DrawText(dpP0, 129)
        dpP0.X = 0
        dpP0.Y = 8.0
        SeparatePieces(129, dpP0)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' From here the back facing repeats PantNoDartFacing's back steps, including the reuse of
        ' the front dart variables.
        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, P0)
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, DartAngle, P2)
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(BMidHip, dpP1, P3)
        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = CbWaistPt.Y - 1.0
        gsPieceName = "Back Facing"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        dpP0.X = -4
        dpP0.Y = 8.0
        SeparatePieces(139, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a front hip-hugger facing with no dart rotation, then calls HipHuggerFacingBack for
    ''' the back piece.
    ''' </summary>
    Friend Sub HipHuggerFacing()
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        dpP0.X = 0
        dpP0.Y = CrotchPt.Y
        ' P0 lies FacingWidth from the center-front waist toward the crotch level at X = 0, giving
        ' the lower end of the center-front edge.
        Locate(CfWaistPt, dpP0, udtSetting.FacingWidth, P0)
        AddLineBP(CfWaistPt, P0)
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, P1)
        ' P2, 0.25 above P1, is the through point of the side arc from FSideWaist to P1.
        P2.X = P1.X
        P2.Y = P1.Y + 0.25
        AddArcBP(FSideWaist, P2, P1)
        AddLineBP(FSideWaist, CfWaistPt)
        AddLineBP(P0, P1)
        dpP0.X = P0.X - 4
        dpP0.Y = P0.Y + 0.5
        gsPieceName = "Facing Front"
        DrawText(dpP0, 129)
        ' Seams are added here whatever SeamAll holds, unlike the back piece, which checks SeamAll
        ' > 0.
        AddSeams(129, colFacingFront, True)
        ' Garment types 6 and 8 both separate the piece with offset (0, 8); for any other type
        ' dpP0 still holds the label position set above and that becomes the offset.
        Select Case giGarmentType
            Case 6
                dpP0.X = 0
                dpP0.Y = 8
            Case 8
                dpP0.X = 0
                dpP0.Y = 8
        End Select
        SeparatePieces(129, dpP0)
        HipHuggerFacingBack()
    End Sub

    Friend Sub HipHuggerFacingBack()
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' The pant dimensions are fetched again, so this routine can also be called on its own.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        ' The crotch and mid-hip steps match the other back facings; BMidHip ends FacingWidth from
        ' the center-back waist.
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' P1 lies FacingWidth down the back side arc, with dpP1 0.25 above it reused as the arc's
        ' through point.
        LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, P1)
        dpP1.X = P1.X
        dpP1.Y = P1.Y + 0.25
        AddArcBP(BSideWaist, dpP1, P1)
        AddLineBP(CbWaistPt, BSideWaist)
        AddLineBP(BMidHip, P1)
        ' P0 still holds (-gdBodyWidth, hip Y - 0.25) from the crotch step, so the label sits 3
        ' inside the body-width edge and half the facing width above P1, e.g. 1 above for a width
        ' of 2.
        dpP0.X = P0.X + 3
        dpP0.Y = P1.Y + udtSetting.FacingWidth / 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        ' Types 6 and 8 both use offset (-3, 8); any other type uses the label position as the
        ' offset.
        Select Case giGarmentType
            Case 6
                dpP0.X = -3
                dpP0.Y = 8
            Case 8
                dpP0.X = -3
                dpP0.Y = 8
        End Select
        SeparatePieces(139, dpP0)
    End Sub

    Friend Sub PantFacingBack()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        ' The front dart points are computed and then overwritten by the back ones before any use.
        CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        FCwd = FSideHip.X + FGrain
        BCwd = BSideHip.X - BGrain
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, P0)
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, DartAngle, P2)
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(BMidHip, dpP1, P3)
        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = CbWaistPt.Y - 1.0
        gsPieceName = "Back Facing"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        ' The "Sailor" style moves the back facing twice as far, to X = -8, instead of -4.
        Select Case udtStyleText.LStyle
            Case "Sailor"
                dpP0.X = -8
                dpP0.Y = 8.0
            Case Else
                dpP0.X = -4
                dpP0.Y = 8.0
        End Select
        SeparatePieces(139, dpP0)
    End Sub

    ''' <summary>
    ''' The points come in ByVal, so the structure values the caller holds are not changed here; the
    ''' routine draws the raised front waist and its darts, then drafts the matching facing.
    ''' </summary>
    Friend Sub DrawSkirtFrontHighWaist(ByVal RDart1 As modStructures.Point2d, ByVal LDart1 As modStructures.Point2d, ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal LeftBot As modStructures.Point2d)
        Dim dExtraLength As Double = 2.5
        Dim LeftFrontPt As modStructures.Point2d
        LeftFrontPt.X = 0
        ' The raised top edge is 2.5 above the center-front waist at X = 0.
        LeftFrontPt.Y = CfWaistPt.Y + 2.5
        Locate(FSideWaist, LeftBot, dExtraLength, P0)
        ' dpP1 is a reference point at side-waist height, dExtraLength toward negative X from
        ' dpP0's X as it stands on entry; the angle at FSideWaist between P0 and dpP1 is doubled
        ' and passed to LinePt to place P1 2.5 from FSideWaist.
        dpP1.X = dpP0.X - dExtraLength
        dpP1.Y = FSideWaist.Y
        dAngle = CalcAngle(FSideWaist, P0, dpP1)
        LinePt(FSideWaist, P0, dExtraLength, dAngle * 2, P1)
        dpP1.X = LDart1.X
        dpP1.Y = LeftFrontPt.Y
        ' P1 is replaced by a point fixed with 0.25 on the arc through the LDart1 column at top
        ' height, which the top arc then ends at.
        LocatePtArc(P1, dpP1, LeftFrontPt, 0.25, P1)
        AddArcBP(LeftFrontPt, dpP1, P1)
        AddLineBP(FSideWaist, P1)
        ' draw the dart legs
        P0 = LocateMid1(RDart1, LDart1)
        ' Both dart legs run from the waist dart points up to the dart center at top-edge height,
        ' and a center line runs from the dart tip, LFDartLength below the waist, up to that
        ' height.
        dpP0.X = P0.X
        dpP0.Y = LeftFrontPt.Y
        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = LeftFrontPt.Y
        DrawDartLeg(LDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        dpP1.X = P0.X
        dpP1.Y = LeftFrontPt.Y
        DrawDartLeg(dpP0, dpP1)
        SkirtFrontHighWaistFacing(RDart1, LDart1, CfWaistPt, FSideWaist, LeftBot)
    End Sub

    Friend Sub DrawSkirtBackHighWaist(ByVal RDart1 As modStructures.Point2d, ByVal LDart1 As modStructures.Point2d, ByVal CbWaistPt As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal LeftBot As modStructures.Point2d)
        Dim dExtraLength As Double = 2.5
        Dim LeftBackPt As modStructures.Point2d
        LeftBackPt.X = CbWaistPt.X
        ' The back top edge is dExtraLength (2.5) above the center-back waist.
        LeftBackPt.Y = CbWaistPt.Y + dExtraLength
        Locate(BSideWaist, LeftBot, dExtraLength, P0)
        dpP1.X = dpP0.X - dExtraLength
        dpP1.Y = BSideWaist.Y
        dAngle = CalcAngle(BSideWaist, P0, dpP1)
        LinePt(BSideWaist, P0, dExtraLength, dAngle * 2, P1)
        dpP1.X = LDart1.X
        dpP1.Y = LeftBackPt.Y
        LocatePtArc(P1, dpP1, LeftBackPt, 0.25, P1)
        AddArcBP(LeftBackPt, dpP1, P1)
        AddLineBP(BSideWaist, P1)
        ' draw the dart legs
        P0 = LocateMid1(RDart1, LDart1)
        dpP0.X = P0.X
        dpP0.Y = LeftBackPt.Y
        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = LeftBackPt.Y
        DrawDartLeg(LDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = LeftBackPt.Y
        dpP1.X = P0.X
        ' The center line runs from the top edge down to the back dart tip, LBDartLength below the
        ' waist.
        dpP1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(dpP0, dpP1)
        SkirtBackHighWaistFacing(RDart1, LDart1, CbWaistPt, BSideWaist, LeftBot)
    End Sub

    Friend Sub SkirtFrontHighWaistFacing(ByVal RDart1 As modStructures.Point2d, ByVal LDart1 As modStructures.Point2d, ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal LeftBot As modStructures.Point2d)
        Dim dExtraLength As Double
        Dim RightFrontPt, LeftFrontPt, SideArcPt, TopFrontPt As modStructures.Point2d
        Dim dWidth, dFHip As Double
        ' GetHip returns the front hip and a width; LeftFrontPt starts at (-dFHip, HipDepth) with
        ' SideArcPt 0.25 above it as the arc's through point.
        GetHip(dFHip, dWidth)
        LeftFrontPt.X = -dFHip
        LeftFrontPt.Y = udtSetting.HipDepth
        SideArcPt.X = LeftFrontPt.X
        SideArcPt.Y = LeftFrontPt.Y + 0.25
        dExtraLength = 2.5
        ' LeftFrontPt is replaced by the point FacingWidth along the side arc from FSideWaist, and
        ' SideArcPt is rebuilt beside the new point for the side arc drawn later.
        LocatePtArc(FSideWaist, SideArcPt, LeftFrontPt, udtSetting.FacingWidth, LeftFrontPt)
        SideArcPt.X = LeftFrontPt.X
        SideArcPt.Y = LeftFrontPt.Y + 0.25
        RightFrontPt.X = CfWaistPt.X
        RightFrontPt.Y = LeftFrontPt.Y
        TopFrontPt.X = CfWaistPt.X
        TopFrontPt.Y = CfWaistPt.Y + dExtraLength
        ' The alternate center front is drawn from the top to the facing bottom with its own layer
        ' and colour arguments; layer 129 and colFacingFront are then set again so the lines below
        ' go there.
        DrawAlternateSkirtCenterFront(TopFrontPt, RightFrontPt, 129, colFacingFront)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        Locate(FSideWaist, LeftBot, dExtraLength, P0)
        dpP1.X = dpP0.X - dExtraLength
        dpP1.Y = FSideWaist.Y
        dAngle = CalcAngle(FSideWaist, P0, dpP1)
        LinePt(FSideWaist, P0, dExtraLength, dAngle * 2, P1)
        dpP1.X = LDart1.X
        dpP1.Y = TopFrontPt.Y
        LocatePtArc(P1, dpP1, TopFrontPt, 0.25, P1)
        AddArcBP(TopFrontPt, dpP1, P1)
        AddLineBP(FSideWaist, P1)
        ' draw the dart legs
        P0 = LocateMid1(RDart1, LDart1)
        dpP0.X = P0.X
        dpP0.Y = TopFrontPt.Y
        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = TopFrontPt.Y
        DrawDartLeg(LDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = TopFrontPt.Y
        dpP1.X = P0.X
        dpP1.Y = RightFrontPt.Y
        DrawDartLeg(dpP0, dpP1)
        dpP1.X = P0.X
        dpP1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        ' Short legs run from each waist dart point toward the dart tip, each FacingWidth long,
        ' e.g. 2 units for a width of 2, so only the part inside the facing is marked.
        Locate(RDart1, dpP1, udtSetting.FacingWidth, dpP0)
        DrawDartLeg(RDart1, dpP0)
        Locate(LDart1, dpP1, udtSetting.FacingWidth, dpP0)
        DrawDartLeg(LDart1, dpP0)
        'draw the upright lines and  facings
        AddArcBP(FSideWaist, SideArcPt, LeftFrontPt)
        AddLineBP(RightFrontPt, LeftFrontPt)
        dpP0.X = -2
        dpP0.Y = TopFrontPt.Y - 2
        gsPieceName = "Skirt Facing"
        DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        dpP0.X = 0
        dpP0.Y = 10.0
        SeparatePieces(129, dpP0)
        'turn on the front layer and set the front color
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub

    Friend Sub SkirtBackHighWaistFacing(ByVal RDart1 As modStructures.Point2d, ByVal LDart1 As modStructures.Point2d, ByVal CbWaistPt As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal LeftBot As modStructures.Point2d)
        'drafts  low back waist band shape for facing
        Dim dExtraLength, dWidth, dBHip As Double
        Dim RightBackPt, LeftBackPt, SideArcPt, TopBackPt As modStructures.Point2d
        dExtraLength = 2.5
        GetHip(dBHip, dWidth)
        ' The back hip edge X is -(gdBodyWidth - dWidth); with 10 and 4 it is -6. The side depth
        ' here is a fixed 2.0, not FacingWidth.
        LeftBackPt.X = -(gdBodyWidth - dWidth)
        LeftBackPt.Y = udtSetting.HipDepth
        SideArcPt.X = LeftBackPt.X
        SideArcPt.Y = LeftBackPt.Y + 0.25
        LocatePtArc(BSideWaist, SideArcPt, LeftBackPt, 2.0, LeftBackPt)
        SideArcPt.X = LeftBackPt.X
        SideArcPt.Y = LeftBackPt.Y + 0.25
        RightBackPt.X = CbWaistPt.X
        RightBackPt.Y = LeftBackPt.Y
        TopBackPt.X = CbWaistPt.X
        TopBackPt.Y = CbWaistPt.Y + 2.5
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        Locate(BSideWaist, LeftBot, dExtraLength, P0)
        dpP1.X = dpP0.X - dExtraLength
        dpP1.Y = BSideWaist.Y
        dAngle = CalcAngle(BSideWaist, P0, dpP1)
        LinePt(BSideWaist, P0, dExtraLength, dAngle * 2, P1)
        dpP1.X = LDart1.X
        dpP1.Y = TopBackPt.Y
        LocatePtArc(P1, dpP1, TopBackPt, 0.25, P1)
        AddArcBP(TopBackPt, dpP1, P1)
        AddLineBP(BSideWaist, P1)
        ' Closure 4 draws a plain center-back line; any other closure uses DrawCB, with
        ' SeamAll-long extensions past the top and bottom when SeamAll > 0.
        Select Case udtStyle.LClosure
            Case 4
                AddLineBP(TopBackPt, RightBackPt)
            Case Else
                DrawCB(TopBackPt, RightBackPt)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = TopBackPt.X
                    dpP1.Y = TopBackPt.Y + udtSetting.SeamAll
                    DrawCB(TopBackPt, dpP1)
                    dpP1.X = RightBackPt.X
                    dpP1.Y = RightBackPt.Y - udtSetting.SeamAll
                    DrawCB(RightBackPt, dpP1)
                End If
        End Select
        ' draw the dart legs
        P0 = LocateMid1(RDart1, LDart1)
        dpP0.X = P0.X
        dpP0.Y = TopBackPt.Y
        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = TopBackPt.Y
        DrawDartLeg(LDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = RightBackPt.Y
        dpP1.X = P0.X
        dpP1.Y = TopBackPt.Y
        DrawDartLeg(dpP0, dpP1)
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        Locate(RDart1, dpP1, udtSetting.FacingWidth, dpP0)
        DrawDartLeg(RDart1, dpP0)
        Locate(LDart1, dpP1, udtSetting.FacingWidth, dpP0)
        DrawDartLeg(LDart1, dpP0)
        'draw the upright lines and  facings
        AddArcBP(BSideWaist, SideArcPt, LeftBackPt)
        AddLineBP(RightBackPt, LeftBackPt)
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(139, colFacingBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = TopBackPt.Y - 2
        gsPieceName = "Skirt Facing"
        DrawText(dpP0, 139)
        ' The piece is separated with offset (-dWidth, 10), so its shift depends on the width from
        ' GetHip.
        dpP0.X = -dWidth
        dpP0.Y = 10.0
        SeparatePieces(139, dpP0)
        'turn on low back layer and set low back color
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
    End Sub

    Friend Sub DrawSkirtFrontFacedWaist(ByVal RDart1 As modStructures.Point2d, ByVal LDart1 As modStructures.Point2d, ByVal RDart2 As modStructures.Point2d, ByVal LDart2 As modStructures.Point2d, ByVal RDart3 As modStructures.Point2d, ByVal LDart3 As modStructures.Point2d, ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal LeftBot As modStructures.Point2d)
        'draws a waistline facing for a parallel skirt style
        Dim dExtraLength As Double
        ' The facing depth is the waistband width, so this facing matches the waistband's height.
        dExtraLength = udtSetting.WaistbandWidth
        Locate(FSideWaist, LeftBot, dExtraLength, P0)
        dpP1.X = dpP0.X - dExtraLength
        dpP1.Y = FSideWaist.Y
        dAngle = CalcAngle(FSideWaist, P0, dpP1)
        LinePt(FSideWaist, P0, dExtraLength, dAngle * 2, P1)
        ' P1's Y is forced to the top-edge height so the upper line from center front is level
        ' whatever LinePt returned.
        P1.Y = CfWaistPt.Y + dExtraLength
        'draw the upper and side lines of the facing
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y + dExtraLength
        AddLineBP(dpP0, P1)
        AddLineBP(FSideWaist, P1)
        'draws the dart legs
        If udtStyle.HemlineSweep <> 2 Then
            P0 = LocateMid1(RDart1, LDart1)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + dExtraLength
            DrawDartLeg(RDart1, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + dExtraLength
            DrawDartLeg(LDart1, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + dExtraLength
            DrawDartLeg(dpP0, dpP1)
        End If
        ' The second dart is drawn for two waist darts unless the style text is "A-Line"; with
        ' three darts the block below draws the second and third darts whatever the style.
        If udtStyleText.LStyle <> "A-Line" Then
            If udtStyle.NumFWaistDarts = 2 Then
                LocateMid(RDart2, LDart2, P0)
                dpP0.X = P0.X
                dpP0.Y = CfWaistPt.Y + dExtraLength
                DrawDartLeg(RDart2, dpP0)
                dpP0.X = P0.X
                dpP0.Y = CfWaistPt.Y + dExtraLength
                DrawDartLeg(LDart2, dpP0)
                dpP0.X = P0.X
                dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
                dpP1.X = P0.X
                dpP1.Y = CfWaistPt.Y + dExtraLength
                DrawDartLeg(dpP0, dpP1)
            End If
        End If
        If udtStyle.NumFWaistDarts = 3 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + dExtraLength
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + dExtraLength
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + dExtraLength
            DrawDartLeg(dpP0, dpP1)
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + dExtraLength
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + dExtraLength
            DrawDartLeg(LDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + dExtraLength
            DrawDartLeg(dpP0, dpP1)
        End If
    End Sub

    Friend Sub DrawSkirtBackFacedWaist(ByVal RDart1 As modStructures.Point2d, ByVal LDart1 As modStructures.Point2d, ByVal RDart2 As modStructures.Point2d, ByVal LDart2 As modStructures.Point2d, ByVal RDart3 As modStructures.Point2d, ByVal LDart3 As modStructures.Point2d, ByVal CbWaistPt As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal LeftBot As modStructures.Point2d)
        'draws a waistline facing for a parallel skirt style
        Dim dExtraLength As Double
        dExtraLength = udtSetting.WaistbandWidth
        Locate(BSideWaist, LeftBot, dExtraLength, P0)
        dpP1.X = dpP0.X - dExtraLength
        dpP1.Y = BSideWaist.Y
        dAngle = CalcAngle(BSideWaist, P0, dpP1)
        LinePt(BSideWaist, P0, dExtraLength, dAngle * 2, P1)
        P1.Y = CbWaistPt.Y + dExtraLength
        'draw the upper and side lines of the facing
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + dExtraLength
        AddLineBP(dpP0, P1)
        AddLineBP(BSideWaist, P1)
        'draws the dart legs
        If udtStyle.HemlineSweep <> 2 Then
            P0 = LocateMid1(RDart1, LDart1)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + dExtraLength
            DrawDartLeg(RDart1, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + dExtraLength
            DrawDartLeg(LDart1, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + dExtraLength
            DrawDartLeg(dpP0, dpP1)
        End If
        ' The back tests LStyle as the number 9 where the front tests the style text; two back
        ' darts draw the second dart only when LStyle is not 9, and three darts draw the second
        ' and third regardless.
        If udtStyle.LStyle <> 9 Then
            If udtStyle.NumBWaistDarts = 2 Then
                LocateMid(RDart2, LDart2, P0)
                dpP0.X = P0.X
                dpP0.Y = CbWaistPt.Y + dExtraLength
                DrawDartLeg(RDart2, dpP0)
                dpP0.X = P0.X
                dpP0.Y = CbWaistPt.Y + dExtraLength
                DrawDartLeg(LDart2, dpP0)
                dpP0.X = P0.X
                dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
                dpP1.X = P0.X
                dpP1.Y = CbWaistPt.Y + dExtraLength
                DrawDartLeg(dpP0, dpP1)
            End If
        End If
        If udtStyle.NumBWaistDarts = 3 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + dExtraLength
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + dExtraLength
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + dExtraLength
            DrawDartLeg(dpP0, dpP1)
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + dExtraLength
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + dExtraLength
            DrawDartLeg(LDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + dExtraLength
            DrawDartLeg(dpP0, dpP1)
        End If
    End Sub

End Module
