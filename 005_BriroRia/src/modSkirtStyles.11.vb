' Draws the pieces of a sarong wrap skirt, plus a side wedge, as CAD geometry on separate layers.
' SarongSkirtFront draws the right front, flips it, and then calls SarongLeftSkirtFront and
' SarongSkirtBack, so one call produces every sarong piece. Each routine first sets the current
' layer and colour and reloads the skirt dimensions through GetSkirtDimensions. They all reuse the
' same module-level scratch points (dpP0, dpP1, P0 to P4), and each step overwrites them. Seams
' are added to a layer only when SeamAll is positive, and SeparatePieces then moves the finished
' layer apart from the others.
Partial Module modSkirtStyles

    Friend Sub SarongSkirtFront()
        ' SarongLeftSkirtFront and SarongSkirtBack have no handlers of their own, so their errors
        ' also reach this Catch and are reported under this method's name.
        Try

            ' The drawing calls below take no layer argument, so they depend on the layer and
            ' colour set here.
            gActiveCAD.SetLayer(-1, LStyleFrontMarkings) ' new layer
            gActiveCAD.SetColor(-1, colLFront)

            'CfWaistPt is the inner intersection of the extended waist
            'BSideWaist is the full side waist
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            DrawOneFrontSkirtDart()

            ' The wrap extension is the waist less 2, so a front waist of 14 gives an extension
            ' edge at X = 12.
            FExtension = FWaist - 2.0#
            gdFWaistLength = FWaist
            gdBWaistLength = BWaist

            'center front seamline
            dpP0.X = 0.0#
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0.0#
            dpP1.Y = 5.0#
            DrawCF(dpP0, dpP1)
            ' Last fetches the handle of the centre front line just drawn, and the XData tag is
            ' set only when that lookup succeeds.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)

            'extension
            dpP0.X = 0.0#
            ' A horizontal line along the waist runs from centre front out to the extension. A
            ' vertical line then drops from there to Y = 5, which closes the overlap panel.
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FExtension
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)
            dpP0.X = FExtension
            dpP0.Y = 5.0#
            dpP1.X = FExtension
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)


            'side seam arc
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            CircleMarking(FSideWaist)
            dpP1.X = FSideHip.X : dpP1.Y = 0.0#
            AddLineBP(FSideHip, dpP1)
            FilledRectangleMarking(FSideHip)

            ' The hem slants from the side seam at Y = 0 up to the extension edge at Y = 5.
            dpP0.X = FSideHip.X : dpP0.Y = 0.0#
            dpP1.X = FExtension : dpP1.Y = 5.0#
            AddLineBP(dpP0, dpP1)

            'piece name
            dpP0.X = -4.0#
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Right Front"
            DrawStyleText(dpP0, LStyleFrontMarkings)

            'add seams
            If udtSetting.SeamAll > 0.0# Then AddSeams(LStyleFrontMarkings, colLFront, bOpenPGons)

            ' The right front is flipped before the other pieces are drawn, so the flip affects
            ' only this layer.
            FlipSelectedVertical(LStyleFrontMarkings) 'flip this piece

            SarongLeftSkirtFront() 'draw left skirt

            SarongSkirtBack() 'draw back skirt

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub SarongLeftSkirtFront()
        gActiveCAD.SetLayer(-1, LStyleLeftFrontMarkings)
        gActiveCAD.SetColor(-1, colLSFront)

        'FCLPt is the outer intersection of the extended waist
        'BSideWaist is the full side waist
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        DrawOneFrontSkirtDart()

        FExtension = FWaist - 2.0#
        gdFWaistLength = FWaist
        gdBWaistLength = BWaist

        'center front closure
        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0.0#
        dpP1.Y = 5.0#
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetDoNotCopyXData(glEHandle0)

        'draw center front warp
        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 10.0#
        dpP1.Y = CfWaistPt.Y : LinePt(dpP0, dpP1, 10.0#, DEG2RAD(20.0#), P0)
        dpP1.X = 0.25 : dpP1.Y = CfWaistPt.Y
        AddArcBP(dpP0, dpP1, P0)
        dpP0.X = P0.X + 6.0# : dpP0.Y = P0.Y 'tie start point first tie
        ' P2 is taken from P0 with a length of 6 and an angle of 30 degrees, and the arc from P0
        ' to P2 forms the first tie. The left tie below also ends at P2, which closes the tie
        ' outline.
        LinePt(P0, dpP0, 6.0#, DEG2RAD(30.0#), P2)
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y + 0.25
        AddArcBP(P0, dpP1, P2)

        'left tie
        dpP0.X = FExtension
        ' The left tie starts 3 below the waist on the extension edge. For this reason the
        ' extension line further down stops at CfWaistPt.Y - 3 and not at the waist.
        dpP0.Y = CfWaistPt.Y - 3.0# 'position of end
        dpP1.X = FExtension + 6.0#
        dpP1.Y = CfWaistPt.Y - 3.0# : LinePt(dpP0, dpP1, 6.0#, gd45Angle, P1)
        dpP1.X = FExtension + 0.1
        dpP1.Y = CfWaistPt.Y - 2.75
        AddArcBP(dpP0, dpP1, P1)
        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y + 0.1
        AddArcBP(P1, dpP1, P2)

        'extension
        dpP0.X = FExtension
        dpP0.Y = 5.0#
        dpP1.X = FExtension
        dpP1.Y = CfWaistPt.Y - 3.0#
        AddLineBP(dpP0, dpP1)

        'side seam arc
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)
        dpP1.X = FSideHip.X
        dpP1.Y = 0.0#
        AddLineBP(FSideHip, dpP1)
        FilledRectangleMarking(FSideHip)

        dpP0.X = FSideHip.X
        dpP0.Y = 0.0#
        dpP1.X = FExtension
        dpP1.Y = 5.0#
        AddLineBP(dpP0, dpP1)

        'back skirt
        gActiveCAD.SetLayer(-1, LStyleLeftBackMarkings)
        gActiveCAD.SetColor(-1, colLSBack)

        'draw center front warp
        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 10.0#
        dpP1.Y = CfWaistPt.Y
        LinePt(dpP0, dpP1, 10.0#, DEG2RAD(20.0#), P0)
        dpP1.X = 0.25
        dpP1.Y = CfWaistPt.Y
        ' P3 and P4 come from LocatePtArc, using lengths 6 and 5.75 on the same wrap points. The
        ' arc is drawn from P3 through P4 to P0, so this piece begins part way along the wrap.
        LocatePtArc(P0, dpP1, dpP0, 6.0#, P3)
        LocatePtArc(P0, dpP1, dpP0, 5.75, P4)
        AddArcBP(P3, P4, P0)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetDoNotCopyXData(glEHandle0)
        'central point
        CircleMarking(P3)

        dpP0.X = P0.X + 6.0#
        dpP0.Y = P0.Y 'tie start point first tie
        LinePt(P0, dpP0, 6.0#, DEG2RAD(30.0#), P2)
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y + 0.25
        AddArcBP(P0, dpP1, P2)

        'left tie
        dpP0.X = FExtension
        dpP0.Y = CfWaistPt.Y - 3.0# 'position of end
        dpP1.X = FExtension + 6.0#
        dpP1.Y = CfWaistPt.Y - 3.0# : LinePt(dpP0, dpP1, 6.0#, gd45Angle, P1)
        dpP1.X = FExtension + 0.1
        dpP1.Y = CfWaistPt.Y - 2.75
        AddArcBP(dpP0, dpP1, P1)
        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y + 0.1
        AddArcBP(P1, dpP1, P2)

        'extension
        dpP0.X = FExtension
        dpP0.Y = CfWaistPt.Y - 3.0#
        ' The line from P3 down to the left tie start closes the tie-end outline.
        AddLineBP(P3, dpP0)

        dpP0.X = P0.X : dpP0.Y = P0.Y - 0.5
        dpP1.X = P0.X : dpP1.Y = P0.Y - 2.0#
        DrawGrainline(dpP0, dpP1)

        'piece name
        dpP0.X = -4.0#
        dpP0.Y = CfWaistPt.Y - 6.0#
        ' This label sits 6 below the waist, 2 lower than the right front label.
        gsPieceName = "Left Front"
        DrawText(dpP0, LStyleLeftFrontMarkings)

        dpP0.X = P3.X + 1.0#
        dpP0.Y = P3.Y - 1.0#
        gsPieceName = "Right Tie End"
        DrawText(dpP0, LStyleLeftBackMarkings)

        'add seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(LStyleLeftFrontMarkings, colLSFront, bOpenPGons)
        If udtSetting.SeamAll > 0.0# Then AddSeams(LStyleLeftBackMarkings, colLSBack, bOpenPGons)

        'separate pieces
        dpP0.X = Math.Abs(FSideHip.X) + 12.0# : dpP0.Y = 0.0#
        Call SeparatePieces(LStyleLeftFrontMarkings, dpP0)
        dpP0.X = Math.Abs(FSideHip.X) + 16.0# : dpP0.Y = -5.0#
        SeparatePieces(LStyleLeftBackMarkings, dpP0)

    End Sub

    Friend Sub SarongSkirtBack()
        gActiveCAD.SetLayer(-1, LStyleBackMarkings) 'new layer
        gActiveCAD.SetColor(-1, colLBack)

        'FCLPt is the outer intersection of the extended waist
        'FSideWaist is the full side waist
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        DrawOneBackSkirtDart() 'draw a one-piece side dart

        'back seamline
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
        dpP1.X = CbWaistPt.X
        dpP1.Y = -udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        'side seam arc
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = 0.0#
        AddLineBP(BSideHip, dpP1)
        FilledRectangleMarking(BSideHip)

        ' The back hem is straight, running at Y = 0 from the side hip to centre back.
        dpP0.X = BSideHip.X
        dpP0.Y = 0.0#
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        'piece name
        dpP0.X = -(gdBodyWidth - 2.0#)
        ' The label's X comes from the global body width, placed 2 inside it.
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, LStyleBackMarkings)

        'add seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(LStyleBackMarkings, colLBack, bOpenPGons)

        'separate pieces
        dpP0.X = -5.0# : dpP0.Y = 0.0#
        SeparatePieces(LStyleBackMarkings, dpP0)

    End Sub

    Friend Sub SideWedge()
        gActiveCAD.SetLayer(-1, 131) 'new layer
        gActiveCAD.SetColor(-1, colYFront)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' The wedge is centred on the front side waist and is LYokeDepth wide. With LYokeDepth = 4
        ' and WaistbandWidth = 1, the corners sit at X ± 2. The point lies 6 below the waist, and
        ' the rectangle top lies 2 above it.
        P0.X = FSideWaist.X + udtSetting.LYokeDepth / 2.0#
        P0.Y = FSideWaist.Y
        P1.X = FSideWaist.X - udtSetting.LYokeDepth / 2.0#
        P1.Y = FSideWaist.Y
        DrawMarkings(P0, P1)

        dpP0.X = FSideWaist.X
        dpP0.Y = FSideWaist.Y - (udtSetting.LYokeDepth + udtSetting.WaistbandWidth * 2.0#)
        AddLineBP(P0, dpP0)
        AddLineBP(P1, dpP0)

        P0.X = FSideWaist.X + udtSetting.LYokeDepth / 2.0#
        P0.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2.0#
        P1.X = FSideWaist.X - udtSetting.LYokeDepth / 2.0#
        P1.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2.0#
        AddLineBP(P0, P1)

        P0.X = FSideWaist.X + udtSetting.LYokeDepth / 2.0#
        P0.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2.0#
        P1.X = FSideWaist.X + udtSetting.LYokeDepth / 2.0#
        P1.Y = FSideWaist.Y
        AddLineBP(P0, P1)

        P0.X = FSideWaist.X - udtSetting.LYokeDepth / 2.0#
        P0.Y = FSideWaist.Y
        P1.X = FSideWaist.X - udtSetting.LYokeDepth / 2.0#
        P1.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2.0#
        AddLineBP(P0, P1)

        ' Seams are added here even when SeamAll is zero, unlike in the sarong routines.
        AddSeams(131, colYFront, bOpenPGons)

        ' Garment types other than 6, 8 and 14 leave the wedge where it was drawn.
        Select Case giGarmentType
            Case 6
                dpP0.X = -5.0# : dpP0.Y = 0.0#
                SeparatePieces(131, dpP0)

            Case 8, 14
                Select Case udtStyle.LStyle
                    Case 3 'Five-gore Skirt, 5 Pleats

                        ' With a PleatWidth of 1.5, style 3 shifts the wedge to X = -12, in place
                        ' of the default -5.
                        dpP0.X = -(9.0# + udtSetting.PleatWidth * 2.0#)
                        dpP0.Y = 0.0#
                        SeparatePieces(131, dpP0)

                    Case Else
                        dpP0.X = -5.0#
                        dpP0.Y = 0.0#
                        SeparatePieces(131, dpP0)
                End Select

        End Select

    End Sub


End Module
