' Drafts a skirt back whose lower part is replaced by pleated inset panels, plus a separate
' pleated panel for the side seam. InsetPleatsSkirtBack splits the back at the dart line into a
' back piece and a side back piece. The back piece stops at the kick pleat height, while the side
' back runs to the hem. It seams, labels and separates pieces 112 and 113, then calls
' BackInsetPanel. The two panel routines draw a rectangle from the hem (Y 0) up to the panel
' height, with five pleat centres, each flanked by two legs. All routines share the module points
' dpP0 and dpP1 as scratch, and DartPt1, BDartPt1, LegLength and BCwd as state that each call
' overwrites.
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSkirtStyles

    Friend Sub InsetPleatsSkirtBack()
        ' Each piece is drawn on its own layer: layer 2 for the back outline here, and layer 8
        ' from the side back onward.
        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' Fills LDart1, RDart1 and DartPt1. DartPt1.X is the split line between the back and side
        ' back pieces for the rest of this routine.
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        ' BMidHip sits 0.25 above the side hip point at the same X and is only the middle point of
        ' the fitted side arc drawn below.
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = CbHem.Y
        ' For waist styles 3 and 12, the side waist and both dart legs are moved straight above
        ' their lower points, so the dart is vertical and a casing replaces the waist line. The
        ' other listed styles draw a plain waist line, and any unlisted style draws none.
        Select Case udtStyle.LWaist
            Case 3, 12 'apron goring
                BSideWaist.X = BSideHip.X
                LDart1.X = DartPt1.X
                RDart1.X = DartPt1.X
                DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, BSideHip)
            Case 1, 2, 4, 6, 7, 8, 13
                AddLineBP(CbWaistPt, LDart1)
        End Select
        ' The centre back ends at the kick pleat height rather than the hem, because the inset
        ' panel fills the space below it.
        dpP1.X = CbWaistPt.X
        dpP1.Y = udtSetting.KickPleatHeight
        Select Case udtStyle.LClosure
            Case 4 'centre back invisible zipper closure
                AddLineBP(CbWaistPt, dpP1)
            Case Else
                DrawCB(CbWaistPt, dpP1)
        End Select
        ' These lines draw the left dart leg to the dart point and then continue straight down to
        ' the kick pleat height, forming the back piece's edge along the split.
        AddLineBP(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = udtSetting.KickPleatHeight
        AddLineBP(dpP0, DartPt1)
        FilledRectangleMarking(DartPt1)
        ' This closes the back piece with a horizontal line at the kick pleat height, from the
        ' split line across to centre back.
        dpP0.X = DartPt1.X
        dpP0.Y = udtSetting.KickPleatHeight
        dpP1.X = CbWaistPt.X
        dpP1.Y = udtSetting.KickPleatHeight
        AddLineBP(dpP0, dpP1)
        ' Centre back seam extensions are drawn only when there is a seam allowance. One runs up
        ' from the waist and one runs down from the kick pleat height, each SeamAll long at X =
        ' -gdBodyWidth.
        If udtSetting.SeamAll > 0.0# Then
            dpP1.X = -gdBodyWidth
            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
            DrawCB(CbWaistPt, dpP1)
            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.KickPleatHeight
            dpP1.X = -gdBodyWidth
            dpP1.Y = udtSetting.KickPleatHeight - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)
        End If
        GetLayer(iLayerNum, colLayerColor, 8)
        ' For garment type 3, the side back waist line is drawn unless ULength is 3. Otherwise it
        ' is drawn only for the waist styles listed, so apron goring gets none.
        If giGarmentType = 3 Then
            If udtStyle.ULength <> 3 Then AddLineBP(BSideWaist, RDart1) 'giving skirt side or side back dart as inset dart for midriff dress
        Else
            Select Case udtStyle.LWaist
                Case 1, 2, 4, 6, 7, 8, 13
                    AddLineBP(BSideWaist, RDart1)
            End Select
        End If
        ' Unlike the back piece, the side back runs from the right dart leg through the dart point
        ' all the way down to the hem.
        AddLineBP(RDart1, DartPt1)
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        AddLineBP(DartPt1, dpP1)
        FilledRectangleMarking(DartPt1)
        ' WaistFit 2 gives a straight side from waist to hip, shown as markings when the closure
        ' is 21. Fitted styles get an arc through BMidHip, except apron goring, which stays
        ' straight.
        Select Case udtStyle.WaistFit
            Case 2 'non fitting style so only side markings only
                Select Case udtStyle.LClosure
                    Case 21
                        DrawMarkings(BSideWaist, BSideHip)
                    Case Else
                        AddLineBP(BSideWaist, BSideHip)
                End Select
            Case Else
                Select Case udtStyle.LWaist
                    Case 3, 12 'apron goring
                        AddLineBP(BSideWaist, BSideHip)
                    Case Else
                        AddArcBP(BSideWaist, BMidHip, BSideHip)
                End Select
        End Select
        BSideHem.X = BSideHip.X
        BSideHem.Y = 0.0#
        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)
        dpP1.X = DartPt1.X
        dpP1.Y = 0.0#
        DrawHemline(BSideHem, dpP1)
        ' The seams for piece 112 are added before the side back hemline seam is drawn, and the
        ' seams for piece 113 follow it.
        If udtSetting.SeamAll > 0.0# Then
            AddSeams(112, colLBack, True)
            DrawStraightSideBackHemline(DartPt1.X, BSideHip, 0.0#)
            AddSeams(113, colLSBack, True)
        End If
        dpP0.X = (-(gdBodyWidth - 0.5))
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        ' The side back label is shifted right of centre back by BCwd plus half the back dart plus
        ' 1. For example, gdBodyWidth 10, BCwd 3.5 and BDart 1 give X = -(10 - 5) = -5, which
        ' places the label past the split.
        dpP0.X = (-(gdBodyWidth - (BCwd + BDart / 2.0# + 1.0#)))
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)
        ' The side back goes to the offset returned for back pieces. The back piece then goes 3
        ' further left, with Y reset to 0.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(113, dpP0) 'side back panel right of skirt back
        dpP0.X -= 3.0#
        dpP0.Y = 0.0#
        SeparatePieces(112, dpP0) 'skirt back
        ' Must stay last, because BackInsetPanel widens BCwd and overwrites DartPt1.
        BackInsetPanel() 'back inset panel
    End Sub

    Friend Sub SideseamInsetPanel()
        Dim dPanelLength As Double
        GetLayer(iLayerNum, colLayerColor, 7)
        ' The panel height is the kick pleat height capped at the front side hip Y. For example,
        ' KickPleatHeight 12 with FSideHip.Y 9 gives 9.
        dPanelHeight = udtSetting.KickPleatHeight
        If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y
        Const ipNumPleat = 5 'total number of pleats = number of legs / 2 
        Dim dInsetPleatWidth = udtSetting.SkirtPleatWidth
        ' The panel is the front and back inset lengths plus five pleat widths. For example, 4 + 3
        ' + 5 × 2 = 17.
        dPanelLength = FInsetLength + BInsetLength + ipNumPleat * dInsetPleatWidth
        Dim p As Point2d
        Dim x, n As Double
        ' The central pleat p sits left of DartPt1 by the front inset plus half the pleat
        ' allowance. With the numbers above, x = 4 + 5 = 9, so p.X = DartPt1.X - 9 and BDartPt1.X
        ' = DartPt1.X - 17.
        x = FInsetLength + (ipNumPleat * dInsetPleatWidth / 2) ' pleat fold hide distance
        n = BInsetLength + (ipNumPleat * dInsetPleatWidth / 2)
        p.X = DartPt1.X - x
        p.Y = dPanelHeight
        BDartPt1.X = DartPt1.X - dPanelLength
        ' The four outline lines use explicit Y values (panel height and 0), so DartPt1.Y plays no
        ' part in this panel.
        dpP0.X = DartPt1.X   'vertical at waist
        dpP0.Y = dPanelHeight
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = DartPt1.X   'horizontal at dPanelhetight
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = BDartPt1.X   'vertical at back
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = DartPt1.X   ' closed hemline 
        dpP0.Y = 0
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        DrawHemline(dpP0, dpP1)
        ' The front hemline length becomes the panel width plus gdFHemlineExt.
        gdFHemline = LINELENGTH(dpP0, dpP1) + gdFHemlineExt
        dpP1.X = p.X
        dpP1.Y = 0
        DrawPleatCenter(p, dpP1)
        dpP0.X = p.X + (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X - (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        ' LegLength is the distance from the right edge to p, which is 9 in the example. Two
        ' pleats go right of p at LegLength/3 and 2·LegLength/3 (3 and 6), each with legs half a
        ' pleat width either side.
        dpP0.X = DartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = p.X
        dpP1.Y = dPanelHeight
        LegLength = LINELENGTH(dpP0, dpP1)
        dpP0.X = p.X + LegLength / 3
        dpP0.Y = dPanelHeight
        dpP1.X = p.X + LegLength / 3
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p.X + LegLength / 3 - (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X + LegLength / 3 - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X + LegLength / 3 + (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X + LegLength / 3 + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X + (LegLength / 3) * 2
        dpP0.Y = dPanelHeight
        dpP1.X = p.X + (LegLength / 3) * 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p.X + (LegLength / 3) * 2 - (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X + (LegLength / 3) * 2 - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X + (LegLength / 3) * 2 + (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X + (LegLength / 3) * 2 + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        ' LegLength is recomputed for the left side: 17 - 9 = 8, placing pleats 8/3 and 16/3 left
        ' of p. Together with the central pleat, this gives the five pleats.
        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = p.X
        dpP1.Y = dPanelHeight
        LegLength = LINELENGTH(dpP0, dpP1)
        dpP0.X = p.X - LegLength / 3
        dpP0.Y = dPanelHeight
        dpP1.X = p.X - LegLength / 3
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p.X - LegLength / 3 - (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X - LegLength / 3 - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X - LegLength / 3 + (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X - LegLength / 3 + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X - (LegLength / 3) * 2
        dpP0.Y = dPanelHeight
        dpP1.X = p.X - (LegLength / 3) * 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p.X - (LegLength / 3) * 2 - (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X - (LegLength / 3) * 2 - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X - (LegLength / 3) * 2 + (dInsetPleatWidth / 2)
        dpP0.Y = dPanelHeight
        dpP1.X = p.X - (LegLength / 3) * 2 + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        ' With a seam allowance, each side edge gets a vertical line SeamAll outside it, dropped
        ' to -HemWidth, and a bottom line joins them before the piece 109 seams are added.
        If udtSetting.SeamAll > 0.0# Then
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = 0
            dpP1.X = DartPt1.X + udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BDartPt1.X - udtSetting.SeamAll
            dpP0.Y = 0
            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = -udtSetting.HemWidth
            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(109, colLSFront, False)
        End If
        dpP0.X = DartPt1.X - 3
        dpP0.Y = dPanelHeight - 2
        gsPieceName = "Pleated Panel"
        DrawText(dpP0, 109)
        ' This panel is moved to a fixed offset, not one returned by GetSeparatePiecesBackOffset.
        dpP0.X = -5
        dpP0.Y = -2
        SeparatePieces(109, dpP0)
    End Sub

    Friend Sub BackInsetPanel()
        Dim dPanelHeight, dPanelLength As Double
        GetLayer(iLayerNum, colLayerColor, 10)
        Const ipNumPleat = 5 'total number of pleats = number of legs / 2 
        Dim dInsetPleatWidth = udtSetting.SkirtPleatWidth
        Dim p As Point2d
        ' The height here is the kick pleat height uncapped, unlike the side seam panel.
        dPanelHeight = udtSetting.KickPleatHeight
        ' BCwd is widened in place by half the back dart, so every later use of BCwd, including
        ' another call to this routine, sees the larger value.
        BCwd += (BDart / 2)
        ' The panel is twice the widened back width plus five pleat widths. For example, BCwd 3
        ' and pleat width 2 give 16.
        dPanelLength = (BCwd * 2) + (ipNumPleat * dInsetPleatWidth)
        ' DartPt1 is overwritten to be the panel's top right corner. For example, gdBodyWidth 10
        ' and BCwd 3 give X = -7. p then lands at -15 and the left edge at -23.
        DartPt1.X = (-(gdBodyWidth - BCwd))
        DartPt1.Y = dPanelHeight
        ' Because p is exactly half the length from each edge, both LegLength values match (8 in
        ' the example), so the side pleats sit symmetrically at ±8/3 and ±16/3.
        p.X = DartPt1.X - (dPanelLength / 2)
        p.Y = dPanelHeight
        BDartPt1.X = DartPt1.X - dPanelLength
        BDartPt1.Y = dPanelHeight
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        AddLineBP(DartPt1, dpP1)
        AddLineBP(DartPt1, BDartPt1)
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(BDartPt1, dpP1)
        dpP0.X = DartPt1.X
        dpP0.Y = 0
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        DrawHemline(dpP0, dpP1)
        dpP1.X = p.X
        dpP1.Y = 0
        DrawPleatCenter(p, dpP1)
        dpP0.X = p.X + (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X - (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = DartPt1.X
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X
        dpP1.Y = DartPt1.Y
        LegLength = LINELENGTH(dpP0, dpP1)
        dpP0.X = p.X + LegLength / 3
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X + LegLength / 3
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p.X + LegLength / 3 - (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X + LegLength / 3 - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X + LegLength / 3 + (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X + LegLength / 3 + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X + (LegLength / 3) * 2
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X + (LegLength / 3) * 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p.X + (LegLength / 3) * 2 - (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X + (LegLength / 3) * 2 - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X + (LegLength / 3) * 2 + (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X + (LegLength / 3) * 2 + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = BDartPt1.X
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X
        dpP1.Y = DartPt1.Y
        LegLength = LINELENGTH(dpP0, dpP1)
        dpP0.X = p.X - LegLength / 3
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X - LegLength / 3
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p.X - LegLength / 3 - (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X - LegLength / 3 - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X - LegLength / 3 + (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X - LegLength / 3 + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X - (LegLength / 3) * 2
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X - (LegLength / 3) * 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p.X - (LegLength / 3) * 2 - (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X - (LegLength / 3) * 2 - (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = p.X - (LegLength / 3) * 2 + (dInsetPleatWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = p.X - (LegLength / 3) * 2 + (dInsetPleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        ' The hem seam box is the same as in the side seam panel, but it is added to piece 132.
        If udtSetting.SeamAll > 0.0# Then
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = 0
            dpP1.X = DartPt1.X + udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BDartPt1.X - udtSetting.SeamAll
            dpP0.Y = 0
            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = -udtSetting.HemWidth
            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(132, colYBack, False)
        End If
        ' The label sits 2 right of the panel's left edge and 2 below its top.
        dpP0.X = BDartPt1.X + 2
        dpP0.Y = BDartPt1.Y - 2
        gsPieceName = "Pleated Panel"
        DrawText(dpP0, 132)
        ' The panel starts from the shared back offset, then moves 8 further left, with Y fixed at
        ' -3.
        GetSeparatePiecesBackOffset(dpP0)
        dpP0.X -= 8.0#
        dpP0.Y = -3.0#
        SeparatePieces(132, dpP0)
    End Sub

End Module
