' Builds front and back skirt pattern pieces for several decorative styles. Each routine selects a
' drawing layer with GetLayer, derives points from shared skirt dimensions, and draws lines, arcs
' and matching marks. It then optionally adds seam allowance, a label and an offset that moves the
' piece apart from the others. All points, lengths and the current layer live in module-level
' variables, so call order matters: the gathered front stores SsYokePt and the sunburst front
' stores P0Center, and the side train routines read both without setting them, along with
' CfYokePt. Each piece number, such as 109, is passed to AddSeams, DrawText and SeparatePieces
' alike, and back routines mirror fronts by flipping the signs of horizontal offsets and angles.
Partial Module modDecoSkirts
    ''' <summary>
    ''' Draws a side train panel on layer 7. Its top edge is two arcs meeting at P0Center, and its
    ''' hem is two arcs meeting at the middle of CfHem–FSideHem.
    ''' </summary>
    Private Sub DecoSideTrainFront()
        GetLayer(iLayerNum, colLayerColor, 7)
        SkirtYokeFrontSeams(CfYokePt, CfHem, iLayerNum, colLayerColor)
        ' The middle arc point sits 0.25 left of CfYokePt on the same level; the arc from the side
        ' uses +0.25, the mirror direction at the other end.
        dpP0.X = CfYokePt.X - 0.25
        dpP0.Y = CfYokePt.Y
        AddArcBP(CfYokePt, dpP0, P0Center)

        dpP0.X = SsYokePt.X + 0.25
        dpP0.Y = SsYokePt.Y
        AddArcBP(SsYokePt, dpP0, P0Center)
        ' Negating TrainLength sets which way along the line with SsYokePt the side hem point is
        ' moved.
        Locate(FSideHem, SsYokePt, -1 * udtSetting.TrainLength, FSideHem)
        ' LegLength must be measured after Locate so that LinePt keeps the new length. It
        ' re-places FSideHem at that distance from SsYokePt, turned by -10° (DEG2RAD gives
        ' radians); the back panel uses +10°.
        LegLength = LINELENGTH(SsYokePt, FSideHem)
        LinePt(SsYokePt, FSideHem, LegLength, -DEG2RAD(10), FSideHem)
        AddLineBP(SsYokePt, FSideHem)
        ' The hem midpoint is the shared end of both hem arcs.
        LocateMid(CfHem, FSideHem, P1Center)
        dpP0.X = CfHem.X - 0.25
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, P1Center)
        dpP0.X = FSideHem.X + 0.25
        dpP0.Y = FSideHem.Y
        AddArcBP(FSideHem, dpP0, P1Center)

        ' Seam allowance is added only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then Call AddSeams(109, colLSFront)
        dpP0.X = CfWaistPt.X - 2
        dpP0.Y = CfYokePt.Y - 4
        gsPieceName = "Skirt Train Front"
        Call DrawText(dpP0, 109)
        ' Moves piece 109 by -4 in Y and not at all in X.
        dpP0.X = 0 : dpP0.Y = -4
        Call SeparatePieces(109, dpP0)
    End Sub
    ''' <summary>
    ''' Mirrors the front train as piece 113 on layer 8: every 0.25 offset changes sign, and the leg
    ''' turns by +10°.
    ''' </summary>
    Private Sub DecoSideTrainBack()
        Call GetLayer(iLayerNum, colLayerColor, 8)
        Call SkirtYokeBackSeams(CbYokePt, CbHem, iLayerNum, colLayerColor)

        dpP0.X = CbYokePt.X + 0.25
        dpP0.Y = CbYokePt.Y
        Call AddArcBP(CbYokePt, dpP0, P0Center)
        dpP0.X = SsYokePt.X - 0.25
        dpP0.Y = SsYokePt.Y
        Call AddArcBP(SsYokePt, dpP0, P0Center)
        Call Locate(BSideHem, SsYokePt, -1 * udtSetting.TrainLength, BSideHem)
        LegLength = LINELENGTH(SsYokePt, BSideHem)
        Call LinePt(SsYokePt, BSideHem, LegLength, DEG2RAD(10), BSideHem)
        Call AddLineBP(SsYokePt, BSideHem)
        Call LocateMid(CbHem, BSideHem, P1Center)
        dpP0.X = CbHem.X + 0.25
        dpP0.Y = CbHem.Y
        Call AddArcBP(CbHem, dpP0, P1Center)
        dpP0.X = BSideHem.X - 0.25
        dpP0.Y = BSideHem.Y
        Call AddArcBP(BSideHem, dpP0, P1Center)

        If udtSetting.SeamAll > 0 Then Call AddSeams(113, colLSBack)
        ' The label X depends on gdBodyWidth; a width of 20 puts it at X = -18.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbYokePt.Y - 4
        gsPieceName = "Skirt Train Back"
        Call DrawText(dpP0, 113)
        ' The offset scales with the hip point: FSideHip.X of 5 moves the piece 20 in X and -4 in
        ' Y.
        dpP0.X = FSideHip.X * 4 : dpP0.Y = -4
        Call SeparatePieces(113, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a gathered front. It closes the dart by pivoting the side block about the dart point,
    ''' then extends the side at hip level by a width scaled by SkirtGathers.
    ''' </summary>
    Friend Sub DecoGatheredSideSkirtFront()
        ' Any exception goes to GeneralError with this routine's name, and drawing stops at that
        ' point.
        Try
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd,
                                   FWaist, BWaist, FDart, BDart)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call SkirtFrontSeams(CfWaistPt, CfHem)
            Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            ' FMidHip, offset 0.25 in Y from FSideHip, is the middle point that curves the
            ' waist-to-hip side arc. It is pivoted along with the other side points.
            FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25
            ' Whatever Y CalcOneFrontSkirtDartPoint produced, the dart point is reset to 8 less
            ' than the waist Y; its X is kept.
            DartPt1.Y = CfWaistPt.Y - 8
            LegLength = LINELENGTH(DartPt1, FSideHip)
            ' Example: a dart-point-to-hip distance of 6 with SkirtGathers 1.5 puts P0 9 units
            ' left of DartPt1 at hip height. FSideHem takes the same X, so the P0–FSideHem seam is
            ' vertical.
            P0.X = DartPt1.X - LegLength * udtSetting.SkirtGathers
            P0.Y = FSideHip.Y
            FSideHem.X = P0.X
            ' The belt length must be taken here, before LegLength is reused for the pivot
            ' distances.
            gdBeltLength = LegLength

            ' FSideWaist, FSideHip and FMidHip are each re-placed from DartPt1 at their current
            ' distance with the dart angle applied. The angle is negative here and positive on the
            ' back, so the side block turns together and the gap between RDart1 and LDart1 closes.
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)
            LegLength = LINELENGTH(FSideWaist, DartPt1)
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
            LegLength = LINELENGTH(FSideHip, DartPt1)
            LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)
            LegLength = LINELENGTH(FMidHip, DartPt1)
            LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)
            ' SsYokePt is found LYokeDepth along the pivoted side arc; DecoSideTrainFront starts
            ' its train leg there.
            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, SsYokePt)

            ' The waist arc's middle point is 1 unit left of CfWaistPt. The waist length is
            ' measured after the pivot, so it uses the moved FSideWaist.
            dpP0.X = CfWaistPt.X - 1 : dpP0.Y = CfWaistPt.Y
            Call AddArcBP(CfWaistPt, dpP0, FSideWaist)
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)
            Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            ' dpP0 lies under DartPt1 at hip level. Its lines to FSideHip and to P0 outline the
            ' gathered extension, with a circle at dpP0 and filled rectangle marks at both ends.
            dpP0.X = DartPt1.X : dpP0.Y = P0.Y
            Call AddLineBP(dpP0, FSideHip)
            Call AddLineBP(dpP0, P0)
            Call CircleMarking(dpP0)
            Call FilledRectangleMarking(FSideHip)
            Call FilledRectangleMarking(P0)
            Call AddLineBP(P0, FSideHem)
            Call SkirtFrontHemShapes(CfHem, FSideHem)

            ' Piece 108 gets seams and a style label but, unlike the back, is not moved.
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront)
            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Dim sSubName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sSubName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the gathered front without a Try block, so exceptions reach the caller. The
    ''' extension goes in +X, the pivot uses +dAngle, and neither gdBeltLength nor SsYokePt is set.
    ''' </summary>
    Friend Sub DecoGatheredSideSkirtBack()
        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd,
                               FWaist, BWaist, FDart, BDart)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call SkirtBackSeams(CbWaistPt, CbHem)
        Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        BMidHip.X = BSideHip.X : BMidHip.Y = BSideHip.Y + 0.25
        DartPt1.Y = CbWaistPt.Y - 8
        LegLength = LINELENGTH(DartPt1, BSideHip)
        P0.X = DartPt1.X + LegLength * udtSetting.SkirtGathers
        P0.Y = BSideHip.Y
        BSideHem.X = P0.X
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, dAngle, BSideHip)
        LegLength = LINELENGTH(BMidHip, DartPt1)
        LinePt(DartPt1, BMidHip, LegLength, dAngle, BMidHip)

        dpP0.X = CbWaistPt.X + 1 : dpP0.Y = CbWaistPt.Y
        Call AddArcBP(CbWaistPt, dpP0, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)
        Call AddArcBP(BSideWaist, BMidHip, BSideHip)

        ' The same outline as the front, but with unfilled rectangle marks at BSideHip and P0.
        Call AddLineBP(P0, BSideHem)
        dpP0.X = DartPt1.X : dpP0.Y = P0.Y
        Call AddLineBP(dpP0, BSideHip)
        Call AddLineBP(dpP0, P0)
        Call RectangleMarking(BSideHip)
        Call RectangleMarking(P0)
        Call CircleMarking(dpP0)
        Call SkirtBackHemShapes(CbHem, BSideHem)

        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack)
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)
        ' The shift grows with gathering: SkirtGathers 1.5 moves the back 21 units in -X.
        dpP0.X = -(udtSetting.SkirtGathers * 14)
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)
    End Sub
    ''' <summary>
    ''' Draws the whole front, both halves, split into six sections on layers 1, 7, 5, 3, 2 and 8.
    ''' Edges shared by two sections are drawn on each layer, and their marks are repeated, so
    ''' neighbouring sections carry the same marks.
    ''' </summary>
    Friend Sub DecoStainedGlassOneSkirtFront()
        Try
            giFBodySide = 0
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd,
                                   FWaist, BWaist, FDart, BDart)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25

            Dim FSdWaist As Point2d
            ' The FSd points mirror the side waist, hip, mid-hip and hem across X = 0, forming the
            ' opposite half.
            FSdWaist.X = -FSideWaist.X : FSdWaist.Y = FSideWaist.Y
            Dim FSdHip As Point2d
            FSdHip.X = -FSideHip.X : FSdHip.Y = FSideHip.Y
            Dim FSdMidHip, FSdHem As Point2d
            FSdMidHip.X = -FSideHip.X : FSdMidHip.Y = FSideHip.Y + 0.25
            FSdHem.X = -FSideHem.X : FSdHem.Y = FSideHem.Y

            ' WaistFit 2 treats the side as straight and takes the plain midpoint. Any other value
            ' takes the midpoint of the curve through FSdMidHip, and the same choice recurs
            ' wherever that edge is drawn.
            Select Case udtStyle.WaistFit
                Case 2
                    Call LocateMid(FSdWaist, FSdHip, P0)
                Case Else
                    Call LocateMidArc(FSdWaist, FSdMidHip, FSdHip, P0)
            End Select
            ' P1 lies half the front waist from CfWaistPt in X (FWaist 14 gives +7) and 2 less
            ' than the hip level in Y.
            P1.X = CfWaistPt.X + FWaist / 2
            P1.Y = FSdHip.Y - 2
            ' P5 is a third of the way from FSdHip to FSdHem; an edge of 24 puts it 8 along. P6 is
            ' a quarter of the P4–FSdHem distance measured from FSdHem, P7 is the middle of that
            ' edge, and P8 is the middle of the hem.
            Call LocateMid(FSideWaist, P1, P2)
            Call LocateMid(FSideHip, FSideHem, P3)
            Call LocateMid(P2, P3, P4)
            Call Locate(FSdHip, FSdHem, LINELENGTH(FSdHip, FSdHem) / 3, P5)
            Call LocateMid(P4, FSdHem, P7)
            Call Locate(FSdHem, P4, LINELENGTH(P4, FSdHem) / 4, P6)
            Call LocateMid(FSideHem, CfHem, P8)

            ' gdFWaistLength is assigned twice; the value kept is the distance to the mirrored
            ' waist point.
            Call AddLineBP(CfWaistPt, FSideWaist) : gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Call AddLineBP(CfWaistPt, FSdWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSdWaist)
            Select Case udtStyle.WaistFit
                Case 2
                    Call AddLineBP(FSdWaist, P0)
                Case Else
                    ' The curve's middle point is offset from P0 by -0.03 in X and 0.25 in Y.
                    dpP1.X = P0.X - 0.03 : dpP1.Y = P0.Y + 0.25
                    Call AddArcBP(FSdWaist, dpP1, P0)
            End Select
            Call AddLineBP(P0, P1)
            Call AddLineBP(FSideWaist, P1)
            Call CircleMarking(P2)
            Call DrawDiamondMarking(P1)

            ' Section 2 on layer 7 is bounded by the side seam, FSideWaist–P2–P3 and FSideHip–P3.
            Call GetLayer(iLayerNum, colLayerColor, 7)
            Select Case udtStyle.WaistFit
                Case 2
                    Call AddLineBP(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select
            Call FilledRectangleMarking(FSideHip)
            Call AddLineBP(FSideWaist, P2)
            Call AddLineBP(P2, P3)
            Call AddLineBP(FSideHip, P3)

            Call CircleMarking(P2)
            Call RectangleMarking(P4)

            ' Section 4 on layer 5 runs from P3 down to the hem, bounded by P4–P7–P8.
            Call GetLayer(iLayerNum, colLayerColor, 5)
            Call AddLineBP(P3, FSideHem)
            Call AddLineBP(P4, P3)
            Call AddLineBP(P4, P7)
            Call AddLineBP(P7, P8)
            Call AddLineBP(FSideHem, P8)
            Call RectangleMarking(P4)
            Call FilledCircleMarking(P7)

            ' Section 3 on layer 3 is the centre panel, from the mirrored side down through P5, P6
            ' and P4 and back via P2, P1 and P0.
            Call GetLayer(iLayerNum, colLayerColor, 3)
            Select Case udtStyle.WaistFit
                Case 2
                    Call AddLineBP(P0, FSdHip)
                Case Else
                    dpP1.X = FSdHip.X : dpP1.Y = FSdHip.Y + 0.25
                    Call AddArcBP(P0, dpP1, FSdHip)
            End Select
            Call AddLineBP(FSdHip, P5)
            Call AddLineBP(P5, P6)
            Call AddLineBP(P4, P6)
            Call AddLineBP(P2, P1)
            Call AddLineBP(P1, P0)
            Call AddLineBP(P4, P2)

            Call FilledRectangleMarking(FSdHip)
            Call CircleMarking(P2)
            Call RectangleMarking(P4)
            Call FilledRectangleMarking(P6)
            Call DrawDiamondMarking(P1)
            Call FilledCircleMarking(P7)
            Call DrawTriangleMarking(P5)

            ' The small triangle P5, P6, FSdHem on layer 2.
            Call GetLayer(iLayerNum, colLayerColor, 2)
            Call AddLineBP(P5, P6)
            Call AddLineBP(P6, FSdHem)
            Call AddLineBP(P5, FSdHem)
            Call FilledRectangleMarking(P6)
            Call DrawTriangleMarking(P5)

            ' The triangle P7, P8, FSdHem on layer 8.
            Call GetLayer(iLayerNum, colLayerColor, 8)
            Call AddLineBP(P7, P8)
            Call AddLineBP(P8, FSdHem)
            Call AddLineBP(P7, FSdHem)
            Call FilledRectangleMarking(P6)
            Call FilledCircleMarking(P7)

            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront)
            If udtSetting.SeamAll > 0 Then Call AddSeams(109, colLSFront)
            If udtSetting.SeamAll > 0 Then Call AddSeams(110, colLSSFront)
            If udtSetting.SeamAll > 0 Then Call AddSeams(111, colLCFront)
            If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack)
            If udtSetting.SeamAll > 0 Then Call AddSeams(113, colLSBack)

            ' Labels do not follow piece order: Section 3 is piece 111, Section 4 is 110, Section
            ' 5 is 113 and Section 6 is 112.
            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Section 1"
            Call DrawStyleText(dpP0, 108)
            dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y + 1
            gsPieceName = "Section 2"
            Call DrawText(dpP0, 109)
            dpP0.X = P1.X : dpP0.Y = P1.Y - 2
            gsPieceName = "Section 3"
            Call DrawText(dpP0, 111)
            dpP0.X = FSideHem.X + 3 : dpP0.Y = FSideHem.Y + 5
            gsPieceName = "Section 4"
            Call DrawText(dpP0, 110)
            dpP0.X = P7.X : dpP0.Y = P7.Y - 3
            gsPieceName = "Section 5"
            Call DrawText(dpP0, 113)
            dpP0.X = P6.X + 1 : dpP0.Y = P6.Y + 1
            gsPieceName = "Section 6"
            Call DrawText(dpP0, 112)
            ' Each of the six pieces, 108 included, gets its own offset.
            dpP0.X = 0 : dpP0.Y = 10
            Call SeparatePieces(108, dpP0)
            dpP0.X = -6 : dpP0.Y = 3
            Call SeparatePieces(109, dpP0)
            dpP0.X = 0 : dpP0.Y = 3
            Call SeparatePieces(111, dpP0)
            dpP0.X = -6 : dpP0.Y = -4
            Call SeparatePieces(110, dpP0)
            dpP0.X = 6 : dpP0.Y = -4
            Call SeparatePieces(112, dpP0)
            dpP0.X = 0 : dpP0.Y = -4
            Call SeparatePieces(113, dpP0)
        Catch ex As Exception
            Dim sSubName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sSubName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the front along a curve a third of FinLength above the hem into upper and lower
    ''' parts. Each part is divided into centre and side pieces at P1R and P1L, on layers 1, 3, 7
    ''' and 5.
    ''' </summary>
    Friend Sub DecoSunburstSkirtFront()
        Try
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd,
                           FWaist, BWaist, FDart, BDart)
            Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' P0Center, 0.25 left of CfHem at P0R's height, is the middle point of the arc from
            ' P0R to FSideHem. Example: an arc length of 18 puts P1R 3 along and P1L 6 along.
            P0R.X = CfHem.X : P0R.Y = CfHem.Y + udtSetting.FinLength / 3
            P0Center.X = CfHem.X - 0.25 : P0Center.Y = P0R.Y
            LegLength = LENGTHOFARC(P0R, P0Center, FSideHem)
            Call LocatePtArc(P0R, P0Center, FSideHem, LegLength / 6, P1R)
            Call LocatePtArc(P0R, P0Center, FSideHem, LegLength / 6 * 2, P1L)
            ' Passing FSideHem first measures the 0.25 from the side end. The point found serves
            ' as the middle point of the lower side piece's arc.
            Call LocatePtArc(FSideHem, P0Center, P0R, 0.25, P1Center)

            ' The centre front seam is split at P0R: waist to P0R here, and P0R to the hem on
            ' layer 3.
            Call SkirtYokeFrontSeams(CfWaistPt, P0R, iLayerNum, colLayerColor)
            ' The upper centre piece runs from the waist to the right dart leg, down to the dart
            ' point and on to P1R, and is closed by the arc from P0R to P1R.
            Call AddLineBP(CfWaistPt, RDart1)
            Call AddLineBP(RDart1, DartPt1)
            Call AddLineBP(DartPt1, P1R)
            Call FilledCircleMarking(P1R)
            Call AddArcBP(P0R, P0Center, P1R)
            Call CircleMarking(DartPt1)

            Call GetLayer(iLayerNum, colLayerColor, 3)
            Call SkirtYokeFrontSeams(P0R, CfHem, iLayerNum, colLayerColor)
            Call AddArcBP(P0R, P0Center, FSideHem)
            Call AddLineBP(CfHem, FSideHem)
            Call FilledCircleMarking(P1R)
            Call RectangleMarking(P1L)

            ' The upper side piece shares the edge from DartPt1 to P1R with the centre piece and
            ' ends on the P1R–P1L stretch.
            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call AddLineBP(LDart1, FSideWaist)
            Call AddLineBP(LDart1, DartPt1)
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            Call FilledRectangleMarking(FSideHip)
            Call AddLineBP(FSideHip, P1L)
            Call AddLineBP(DartPt1, P1R)
            Call CircleMarking(DartPt1)
            Call AddLineBP(P1R, P1L)

            Call FilledCircleMarking(P1R)
            Call RectangleMarking(P1L)

            ' The lower side piece is bounded by the side seam from hip to hem, the line from hip
            ' to P1L and the arc from FSideHem to P1L.
            Call GetLayer(iLayerNum, colLayerColor, 5)
            Call FilledRectangleMarking(FSideHip)
            Call AddLineBP(FSideHip, FSideHem)
            Call AddLineBP(FSideHip, P1L)
            Call AddArcBP(FSideHem, P1Center, P1L)
            Call RectangleMarking(P1L)

            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront)
            If udtSetting.SeamAll > 0 Then Call AddSeams(111, colLCFront)
            If udtSetting.SeamAll > 0 Then Call AddSeams(109, colLSFront)
            If udtSetting.SeamAll > 0 Then Call AddSeams(110, colLSSFront)
            dpP0.X = CfWaistPt.X - 2 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)
            dpP0.X = CfWaistPt.X - 4 : dpP0.Y = P0R.Y - 2
            gsPieceName = "Lower Skirt Front"
            Call DrawText(dpP0, 111)
            dpP0.X = FSideWaist.X + 1 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Upper Skirt Side Front"
            Call DrawText(dpP0, 109)
            dpP0.X = FSideHem.X + 1 : dpP0.Y = P1L.Y
            gsPieceName = "Lower Skirt Side Front"
            Call DrawText(dpP0, 110)
            ' Only pieces 109, 111 and 110 are moved; piece 108 stays in place.
            dpP0.X = -4 : dpP0.Y = 0
            Call SeparatePieces(109, dpP0)
            dpP0.X = 0 : dpP0.Y = -3
            Call SeparatePieces(111, dpP0)
            dpP0.X = -8 : dpP0.Y = -4
            Call SeparatePieces(110, dpP0)
        Catch ex As Exception
            Dim sSubName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sSubName, ex)
        End Try
    End Sub
End Module
