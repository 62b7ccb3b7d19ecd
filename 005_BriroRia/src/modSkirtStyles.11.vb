Partial Module modSkirtStyles

    Friend Sub FlouncedSkirtBack()
        gActiveCAD.SetLayer(-1, LStyleBackMarkings) 'new layer
        gActiveCAD.SetColor(-1, colLBack)

        ' For any other giGarmentType, the points keep the values an earlier sub left in the
        ' module fields. The two calls take the same variables in a different order.
        Select Case giGarmentType
            Case mnuDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, BSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)

            Case mnuSkirt
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, BSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        End Select

        Select Case udtStyle.LWaist
            Case 3  'elastic casing
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 8  'two elastic darts at side
                DrawElasticBackSkirtDarts(BSideWaist)

            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        Call DrawOneBackSkirtDart()
                    Case 2
                        Call DrawTwoBackSkirtDarts()
                    Case 3
                        Call DrawThreeBackSkirtDarts()
                    Case Else
                        AddLineBP(CbWaistPt, BSideWaist) 'one seam line
                End Select
        End Select


        'side-bottom point
        BSideHem.X = BSideHip.X
        ' Y 0 is the hem level for every piece in this module, so LegLength is the center back
        ' drop from the waist to it.
        BSideHem.Y = 0.0#

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = BSideHem.Y

        LegLength = LINELENGTH(dpP0, dpP1)

        'center back closure
        Dim C As Double 'circumference increment
        ' For a NumTiers outside 1 to 3, no center back line is drawn and BSideHem stays at Y 0.
        Select Case udtStyle.NumTiers
            Case 1 '=== ONE TIER BELOW HIP ====
                ' The leg below the hip is cut into NumTiers + 2 equal steps of C. Tier marks sit
                ' at C and 2C, and the hem goes at the last step, so the hem stays one step above
                ' Y 0. With a leg of 24 and a hip depth of 8, C = 16 / 3 = 5.33, the mark is 5.33
                ' below the hip and the hem is 10.67 below it.
                C = (LegLength - udtSetting.HipDepth) / 3.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Call Locate(dpP0, dpP1, C, P0)
                Call Locate(dpP0, dpP1, C * 2.0#, P1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)
                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)

                dpP0.X = -gdBodyWidth : dpP0.Y = P1.Y
                AddLineBP(dpP0, P1)   'hemline 1

                ' The side seam and hem further down are drawn to BSideHem, so it has to move up
                ' to the tier hem before they run.
                BSideHem.X = BSideHip.X
                BSideHem.Y = P1.Y

                Select Case giGarmentType
                    Case mnuDress
                        Select Case udtStyle.BClosure
                            Case 1 'zipper

                                AddLineBP(CbWaistPt, P1) 'zipper
                            Case Else

                                DrawCB(CbWaistPt, P1)
                                ' The mirror tag goes on the entity that Last reports, and it is
                                ' skipped when Last returns False.
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select

                    Case Else
                        Select Case udtStyle.LClosure
                            Case 4 'tie or buttons

                                AddLineBP(CbWaistPt, P1) 'line
                            Case Else

                                DrawCB(CbWaistPt, P1)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select
                End Select

            Case 2 '=== TWO TIERS BELOW HIP ====
                ' Four steps here. With a leg of 24 and a hip depth of 8, C = 4, the marks are at
                ' 4 and 8, and the hem is 12 below the hip.
                C = (LegLength - udtSetting.HipDepth) / 4.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Locate(dpP0, dpP1, C, P0)
                Locate(dpP0, dpP1, C * 2.0#, P1)
                Call Locate(dpP0, dpP1, C * 3.0#, P2)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)
                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                Call DrawMarkings(P1, dpP0)

                dpP0.X = -gdBodyWidth : dpP0.Y = P2.Y
                AddLineBP(dpP0, P2)   'hemline 2

                BSideHem.X = BSideHip.X
                BSideHem.Y = P2.Y

                Select Case giGarmentType
                    Case mnuDress
                        Select Case udtStyle.BClosure
                            Case 1 'zipper

                                AddLineBP(CbWaistPt, P2)
                            Case Else
                                DrawCB(CbWaistPt, P2)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select

                    Case Else 'mnuSkirt
                        Select Case udtStyle.LClosure
                            Case 4 'tie or buttons

                                AddLineBP(CbWaistPt, P2)
                            Case Else

                                DrawCB(CbWaistPt, P2)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select
                End Select

            Case 3 '=== THREE TIERS BELOW HIP ====
                ' Five steps here. With a leg of 24 and a hip depth of 8, C = 3.2, the marks are
                ' at 3.2, 6.4 and 9.6, and the hem is 12.8 below the hip.
                C = (LegLength - udtSetting.HipDepth) / 5.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Call Locate(dpP0, dpP1, C, P0)
                Call Locate(dpP0, dpP1, C * 2.0#, P1)
                Call Locate(dpP0, dpP1, C * 3.0#, P2)
                Call Locate(dpP0, dpP1, C * 4.0#, P3)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)
                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                Call DrawMarkings(P1, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P2.Y
                Call DrawMarkings(P2, dpP0)

                dpP0.X = -gdBodyWidth : dpP0.Y = P3.Y
                AddLineBP(dpP0, P3)   'hemline 3

                BSideHem.X = BSideHip.X
                BSideHem.Y = P3.Y

                Select Case giGarmentType
                    Case mnuDress
                        Select Case udtStyle.BClosure
                            Case 1 'zipper

                                AddLineBP(CbWaistPt, P3)
                            Case Else
                                DrawCB(CbWaistPt, P3)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select

                    Case Else 'mnuSkirt
                        Select Case udtStyle.LClosure
                            Case 4 'tie or buttons

                                AddLineBP(CbWaistPt, P3)
                            Case Else

                                DrawCB(CbWaistPt, P3)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select
                End Select
        End Select

        Select Case udtStyle.WaistFit
            Case 3 'slim
                AddLineBP(BSideWaist, BSideHem)
            Case Else
                'side seam
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                ' The arc bows 0.25 above the hip point to shape the hip curve. The slim fit uses
                ' one straight line instead.
                AddArcBP(BSideWaist, dpP1, BSideHip)
                AddLineBP(BSideHip, BSideHem)
        End Select
        FilledRectangleMarking(BSideHip)

        'mark center-back hemline
        dpP1.X = -gdBodyWidth : dpP1.Y = BSideHem.Y
        AddLineBP(BSideHem, dpP1)
        ' This is the back hem length from the side to center back, plus gdBHemlineExt. It is
        ' measured after BSideHem has moved to the tier hem.
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdBHemlineExt

        'add seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(LStyleBackMarkings, colLBack, bOpenPGons)

        'piece name
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, LStyleBackMarkings)

        'separate pieces
        If udtStyle.LStyle = 2 Then 'pencil skirt
            ' Pencil skirts shift by the pleat width on top of the base 6.
            dpP0.X = -(6.0# + udtSetting.PleatWidth) : dpP0.Y = 0.0#
        Else
            dpP0.X = BSideHip.X : dpP0.Y = 0.0#
        End If
        SeparatePieces(LStyleBackMarkings, dpP0)

    End Sub

    Friend Sub SarongSkirtFront()
        Try

            gActiveCAD.SetLayer(-1, LStyleFrontMarkings) ' new layer
            gActiveCAD.SetColor(-1, colLFront)

            'CfWaistPt is the inner intersection of the extended waist
            'BSideWaist is the full side waist
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            DrawOneFrontSkirtDart()

            ' FExtension is the X of the extension edge, 2 less than the front waist. For example,
            ' FWaist 8 puts the edge at X 6.
            FExtension = FWaist - 2.0#
            gdFWaistLength = FWaist
            gdBWaistLength = BWaist

            'center front seamline
            dpP0.X = 0.0#
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0.0#
            ' The center front and extension lines stop at Y 5. The slanted line further down
            ' joins the extension to the side hem at Y 0.
            dpP1.Y = 5.0#
            DrawCF(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)

            'extension
            dpP0.X = 0.0#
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

            ' Seams are added before the flip so that they flip with the right front.
            FlipSelectedVertical(LStyleFrontMarkings) 'flip this piece

            ' Both calls run inside this Try, so their errors also reach GeneralError. They refill
            ' the shared points and change the current layer.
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
        ' P2 starts the tie at the end of the waist curve, 6 out at 30 degrees. The same offsets
        ' are repeated on the tie end layer, so both layers must change together.
        dpP0.X = P0.X + 6.0# : dpP0.Y = P0.Y 'tie start point first tie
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
        ' The waist curve and tie lines are drawn again on this layer to form the separate tie end
        ' piece.
        gActiveCAD.SetColor(-1, colLSBack)

        'draw center front warp
        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 10.0#
        dpP1.Y = CfWaistPt.Y
        LinePt(dpP0, dpP1, 10.0#, DEG2RAD(20.0#), P0)
        dpP1.X = 0.25
        dpP1.Y = CfWaistPt.Y
        ' LocatePtArc gives P3 at 6 and P4 at 5.75. P3 gets the circle marking, and the extension
        ' line starts from it.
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
        AddLineBP(P3, dpP0)

        dpP0.X = P0.X : dpP0.Y = P0.Y - 0.5
        dpP1.X = P0.X : dpP1.Y = P0.Y - 2.0#
        DrawGrainline(dpP0, dpP1)

        'piece name
        dpP0.X = -4.0#
        dpP0.Y = CfWaistPt.Y - 6.0#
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
        ' The tie end is placed 4 further right and 5 lower than the left front.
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
        ' The center back line runs SeamAll past the waist and SeamAll below the hem, so it spans
        ' the seam allowance. With SeamAll 0 it runs from waist to hem.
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

        dpP0.X = BSideHip.X
        dpP0.Y = 0.0#
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        'piece name
        dpP0.X = -(gdBodyWidth - 2.0#)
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

        ' The wedge top is LYokeDepth wide and centered on the side waist, and its point lies
        ' LYokeDepth + 2 × WaistbandWidth below. With a depth of 4 and a band of 1, the top runs
        ' from 2 left to 2 right of the side, the point is 6 below, and the strip above is 2 tall.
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
        ' This strip is 2 × WaistbandWidth tall and sits above the waist. It closes the piece
        ' together with the two sides below.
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

        ' Unlike the other pieces, seams are added here even when SeamAll is 0.
        AddSeams(131, colYFront, bOpenPGons)

        ' For other garment types, the wedge stays where it was drawn.
        Select Case giGarmentType
            Case 6
                dpP0.X = -5.0# : dpP0.Y = 0.0#
                SeparatePieces(131, dpP0)

            Case 8, 14
                Select Case udtStyle.LStyle
                    Case 3 'Five-gore Skirt, 5 Pleats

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
