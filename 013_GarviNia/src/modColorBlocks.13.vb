' Drafts front bodice patterns split into colour-block pieces, with each piece on its own CAD
' layer from 200 to 203. Each routine runs in the same order. It first fills shared module-level
' measurements and points (chest, waist, hip, dart points, neck, armhole, right-side points). It
' then derives the cut lines between blocks, draws every block's outline, markings, grainline and
' label on its layer, and adds seam allowances when SeamAll is positive. Finally it shifts the
' extra layers away from layer 200 with SeparatePieces. The global giFBodySide is switched between
' 0 and 1 so that shared drawing helpers work on the left or the right half. Any exception is
' passed to GeneralError together with the routine's name.
Partial Module modColorBlocks

    ''' <summary>
    ''' Builds a front split by horizontal cuts: a whole left front on layer 200, and a right front
    ''' cut into upper, middle and lower blocks on layers 201–203.
    ''' </summary>
    Friend Sub SquaredAwayFront()
        Try
            ' giFBodySide stays 0 while the left half's points and neckline are computed, and is
            ' set to 1 only before the right half's neckline is drawn.
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetCfNeckPoint(CfNeckPt)
            ' Worked example: Cf = 15 gives Depth = 10; Cb = 16 gives CbWaist = (10 + 1) − 8 = 3,
            ' so Depth becomes 10 − (3 − 0.375) = 7.375.
            Depth = (udtMeas.Cf / 3.0#) * 2.0#
            CbWaist = (Depth + 1.0#) - (udtMeas.Cb / 2.0#)
            Depth = Depth - (CbWaist - 0.375)
            SideDartAngle = 0.0#

            ' FArmDepth comes from Armdrop along the side line from the chest point (−FChest,
            ' Depth) to the hip point (−FHip, FrontFinLength), and its Y is then raised by 0.5.
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y += 0.5

            ' The neckline is computed here while giFBodySide is 0, before the shoulder and
            ' armhole points that later steps depend on are derived.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 201, colBlock2)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            CalculateFrontRightSidePoints()

            ' P0 is first seeded with NeckPt and then set by LocateMid from the neck and shoulder
            ' points; the upper cut leaves the shoulder line at P0.
            P0.X = NeckPt.X : P0.Y = NeckPt.Y
            LocateMid(NeckPt, ShoulderPt, P0)

            ' Each cut row pairs a point on the right side seam (…RT) with a point at the same Y
            ' on the vertical through the upper dart point's X (…LT).
            P0RT.X = RFArmDepth.X : P0RT.Y = RFArmDepth.Y
            P0LT.X = FUDartPoint.X : P0LT.Y = P0RT.Y
            LocateMid(RFArmDepth, RFSideWaist, P1RT)
            ' The straight or curved choice must match the side seam drawn later. With either flag
            ' equal to 2 the seam is the straight waist-to-hem line; otherwise it is the waist-hip
            ' arc, so P2RT is placed on that arc.
            If (udtStyle.HemlineSweep = 2.0#) Or (udtStyle.WaistFit = 2.0#) Then
                Locate(RFSideWaist, RFSideHem, udtSetting.HipDepth / 2.0#, P2RT)
            Else
                LocateMidArc(RFSideWaist, RFMidHip, RFSideHip, P2RT)
            End If

            ' Only the X of every …LT point comes from FUDartPoint; the Y always comes from the
            ' matching …RT row, so the cuts stay horizontal.
            P1LT.X = P0LT.X : P1LT.Y = P1RT.Y
            P2LT.X = P0LT.X : P2LT.Y = P2RT.Y

            If (udtStyle.HemlineSweep = 2.0#) Or (udtStyle.WaistFit = 2.0#) Then
                Locate(RFSideWaist, RFSideHem, udtSetting.HipDepth, P3RT)
            Else
                P3RT.X = RFSideHip.X : P3RT.Y = RFSideHip.Y
            End If

            P3LT.X = P0LT.X : P3LT.Y = P3RT.Y
            ' P4LT ends the dart-point vertical at the hem level of the centre front.
            P4LT.X = P0LT.X : P4LT.Y = CfHem.Y

            'draw left side front
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)

            ' Layer 200 gets the left front outline. The cut rows are drawn here too, so that the
            ' rows match the edges of the right-hand blocks.
            AddLineBP(P0, P0LT)
            AddLineBP(P0LT, P0RT)
            AddLineBP(P1RT, P1LT)
            AddLineBP(P1LT, P2LT)
            AddLineBP(P2LT, P2RT)
            AddLineBP(P3RT, P3LT)
            AddLineBP(P3LT, P4LT)
            AddLineBP(ShoulderPt, P0)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(RFArmDepth, P1RT)
            AddLineBP(P2RT, P3RT)
            DrawHemline(FSideHem, P4LT)

            ' A hem allowance is drawn only when a seam allowance is in use.
            If (udtSetting.SeamAll > 0.0#) Then
                DrawStraightFrontHemAllowance(True, P4LT, FSideHem)
            End If

            ' This uses the same straight-or-curved test as P2RT and P3RT above.
            If (udtStyle.HemlineSweep = 2.0#) Or (udtStyle.WaistFit = 2.0#) Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(FSideHip, FSideHem)
            End If

            ' The grainline sits 2 to the right of the side waist and runs from Y = 0 to 2 beyond
            ' the hem.
            dpP0.X = FSideWaist.X + 2.0# : dpP0.Y = 0.0#
            dpP1.X = dpP0.X : dpP1.Y = FSideHem.Y + 2.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FArmDepth.X + 2.0# : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 200)

            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)

            ' Layer 201 holds the upper right front: the shoulder-to-P0 segment and the top cut
            ' row, then the right neckline, shoulder and armhole.
            AddLineBP(NeckPt, P0)
            AddLineBP(P0, P0LT)
            AddLineBP(P0LT, P0RT)

            ' DrawNecklineFront gets the same arguments as before. With giFBodySide now 1 it draws
            ' the right half, and the flag stays 1 for the rest of the routine.
            giFBodySide = 1
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 201, colBlock2)
            DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)
            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            dpP0.X = CfNeckPt.X : dpP0.Y = CfNeckPt.Y - 1.0#
            dpP1.X = dpP0.X : dpP1.Y = P0LT.Y + 1.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfNeckPt.X + 1.0# : dpP0.Y = CfNeckPt.Y - 2.0#
            gsPieceName = "Upper Right Front"
            DrawText(dpP0, 201)

            ' Layer 202 holds the middle block, which is closed by the right side seam between
            ' rows P1 and P2 through RFSideWaist.
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            AddLineBP(P1RT, P1LT)
            AddLineBP(P1LT, P2LT)
            AddLineBP(P2LT, P2RT)
            AddLineBP(P1RT, RFSideWaist)
            AddLineBP(RFSideWaist, P2RT)

            dpP0.X = CfNeckPt.X : dpP0.Y = P1RT.Y - 1.0#
            dpP1.X = dpP0.X : dpP1.Y = P2LT.Y + 1.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfNeckPt.X + 1.0# : dpP0.Y = P1RT.Y - 2.0#
            gsPieceName = "Middle Right Front"
            DrawText(dpP0, 202)

            ' Layer 203 holds the lower block, from row P3 down to the hem.
            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)
            AddLineBP(P3RT, P3LT)
            AddLineBP(P3LT, P4LT)
            AddLineBP(P3RT, RFSideHem)
            ' A HemlineSweep of 2 gives a curved hem through CfHem with a flared allowance; any
            ' other value gives a straight hem and a straight allowance.
            Select Case udtStyle.HemlineSweep
                Case 2
                    DrawHemlineCurve(P4LT, CfHem, RFSideHem)
                    If udtSetting.SeamAll > 0.0# Then
                        DrawFlaredFrontHemAllowance(True, CfHem, RFSideHem, P4LT)
                    End If

                Case Else
                    DrawHemline(P4LT, RFSideHem)
                    If udtSetting.SeamAll > 0.0# Then
                        DrawStraightFrontHemAllowance(True, RFSideHem, P4LT)
                    End If
            End Select

            dpP0.X = CfNeckPt.X : dpP0.Y = P3RT.Y - 1.0#
            dpP1.X = dpP0.X : dpP1.Y = P4LT.Y + 1.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfNeckPt.X + 1.0# : dpP0.Y = P3RT.Y - 2.0#
            gsPieceName = "Lower Right Front"
            DrawText(dpP0, 203)

            ' Seams are added to all four layers while the pieces still sit on one another, before
            ' any layer is moved.
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(200, colBlock1, True)
                AddSeams(201, colBlock2, True)
                AddSeams(202, colBlock3, True)
                AddSeams(203, colBlock4, True)
            End If

            ' Layers 201, 202 and 203 are each given the same offset of (18, 0), and layer 200
            ' stays where it is.
            dpP0.X = 18.0# : dpP0.Y = 0.0#
            SeparatePieces(201, dpP0)
            dpP0.X = 18.0# : dpP0.Y = 0.0#
            SeparatePieces(202, dpP0)
            dpP0.X = 18.0# : dpP0.Y = 0.0#
            SeparatePieces(203, dpP0)

        Catch ex As Exception
            ' The routine's own name goes to GeneralError so the report shows which draft failed.
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a front split by curved seams into a full front on layer 200, a middle front panel on
    ''' 201 and a lower front on 202.
    ''' </summary>
    Friend Sub SwooshFront()
        Try
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetCfNeckPoint(CfNeckPt)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Depth = (udtMeas.Cf / 3.0#) * 2.0#

            ' FDarts = 0 uses the full-torso armhole depth, worked the same way as in
            ' SquaredAwayFront. Every other value derives a side bust dart and lowers the armhole
            ' instead.
            Select Case udtStyle.FDarts
                Case 0 'FULL TORSO-
                    CbWaist = (Depth + 1.0#) - (udtMeas.Cb / 2.0#)
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0.0#

                    dpP0.X = -FChest : dpP0.Y = Depth
                    dpP1.X = -FHip : dpP1.Y = FrontFinLength
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y += 0.5

                Case Else
                    ' In this branch FArmDepth comes from CalcSheathSideBustDart, and its Y then
                    ' grows by twice BustAdj; for example, BustAdj = 0.5 adds 1.0.
                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
                    FArmDepth.Y = FArmDepth.Y + (BustAdj * 2.0#)
            End Select

            ' The final armhole depth is kept in gdpFArmDepth for use outside this routine.
            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            'draw left side front
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Upper dart geometry is computed for FDarts 4, 5 and 6, but only 4 and 5 are drawn
            ' below.
            Select Case udtStyle.FDarts
                Case 4, 5, 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            CalculateFrontRightSidePoints()

            ' P0 is the hip-level point on whichever side seam is used. P1 is found from half of
            ' LegLength, the distance from the hem to P0, so P1 sits between the hip level and the
            ' hem.
            If (udtStyle.HemlineSweep = 2.0#) Or (udtStyle.WaistFit = 2.0#) Then
                Locate(FSideWaist, FSideHem, udtSetting.HipDepth, P0)
                LegLength = LINELENGTH(FSideHem, P0)
                Locate(FSideHem, FSideWaist, LegLength / 2.0#, P1)
            Else
                P0.X = FSideHip.X : P0.Y = FSideHip.Y
                LegLength = LINELENGTH(FSideHem, P0)
                Locate(FSideHem, FSideHip, LegLength / 2.0#, P1)
            End If

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            Select Case udtStyle.FDarts
                Case 4, 5 '.BP-UB
                    DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select

            AddLineBP(FArmDepth, FSideWaist)

            ' The curve from the centre-front neck through a point 0.25 across and 2 down ends at
            ' P0. It is drawn again on layer 201, so both pieces share the curve.
            dpP0.X = CfNeckPt.X - 0.25 : dpP0.Y = CfNeckPt.Y - 2.0#
            AddArcBP(CfNeckPt, dpP0, P0)

            If (udtStyle.HemlineSweep = 2.0#) Or (udtStyle.WaistFit = 2.0#) Then
                AddLineBP(FSideWaist, P0)
            Else
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(FSideHip, P0)
            End If

            dpP0.X = FArmDepth.X + 2.0# : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 200)

            ' The middle front is bounded by the neck-to-P0 curve, a matching curve from centre
            ' front at waist level to P1, and the side segment P0–P1.
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)
            dpP0.X = 0.0# : dpP0.Y = 0.0#
            DrawCF(CfNeckPt, dpP0)

            dpP0.X = CfNeckPt.X - 0.25 : dpP0.Y = CfNeckPt.Y - 2.0#
            AddArcBP(CfNeckPt, dpP0, P0)
            dpP0.X = CfNeckPt.X : dpP0.Y = FSideWaist.Y
            dpP1.X = CfNeckPt.X - 0.25 : dpP1.Y = FSideWaist.Y - 2.0#
            AddArcBP(dpP0, dpP1, P1)
            AddLineBP(P0, P1)

            dpP0.X = P0.X + 2.0# : dpP0.Y = P0.Y - 1.0#
            gsPieceName = "Middle Front"
            DrawText(dpP0, 201)

            ' The lower front repeats the waist-level curve to P1 and then runs from P1 to the
            ' side hem.
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            dpP0.X = 0.0# : dpP0.Y = 0.0#
            DrawCF(CfHem, dpP0)

            dpP0.X = CfNeckPt.X : dpP0.Y = FSideWaist.Y
            dpP1.X = CfNeckPt.X - 0.25 : dpP1.Y = FSideWaist.Y - 2.0#
            AddArcBP(dpP0, dpP1, P1)
            AddLineBP(P1, FSideHem)
            DrawMarkings(CfHem, FSideHem)

            dpP0.X = P1.X + 2.0# : dpP0.Y = P1.Y - 1.0#
            gsPieceName = "Lower Front"
            DrawText(dpP0, 202)

            ' Here the flared allowance gets False and CfHem twice, whereas SquaredAwayFront
            ' passes True and distinct points.
            Select Case udtStyle.HemlineSweep
                Case 2
                    If udtSetting.SeamAll > 0.0# Then
                        DrawFlaredFrontHemAllowance(False, CfHem, CfHem, FSideHem)
                    End If
                Case Else
                    If udtSetting.SeamAll > 0.0# Then
                        DrawStraightFrontHemAllowance(False, CfHem, FSideHem)
                    End If
            End Select

            If udtSetting.SeamAll > 0.0# Then
                AddSeams(200, colBlock1, True)
                AddSeams(201, colBlock2, True)
                AddSeams(202, colBlock3, True)
            End If

            ' The lower front is moved farther (8, −8) than the middle front (4, −4), and the full
            ' front stays in place.
            dpP0.X = 8.0# : dpP0.Y = -8.0#
            SeparatePieces(202, dpP0)

            dpP0.X = 4.0# : dpP0.Y = -4.0#
            SeparatePieces(201, dpP0)

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a front cut along diagonals into a left front, a right front, a lower left piece and
    ''' a triangular lower front, on layers 200–203.
    ''' </summary>
    Friend Sub Triangles1Front()

        Try
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetCfNeckPoint(CfNeckPt)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' The neckline and neck/shoulder points are computed first, because gdpFNeckPt and
            ' gdpFShldPt are copied into NeckPt and ShoulderPt further down.
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            Depth = (udtMeas.Cf / 3.0#) * 2.0#

            Select Case udtStyle.FDarts
                Case 0 'FULL TORSO-
                    CbWaist = (Depth + 1.0#) - (udtMeas.Cb / 2.0#)
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0.0#

                    dpP0.X = -FChest : dpP0.Y = Depth
                    dpP1.X = -FHip : dpP1.Y = FrontFinLength
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y += 0.5

                Case Else
                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
                    FArmDepth.Y = FArmDepth.Y + (BustAdj * 2.0#)
            End Select

            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y
            ' NeckPt and ShoulderPt are taken from the globals before CalcFrontShoulderPt receives
            ' them.
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Select Case udtStyle.FDarts
                Case 4, 5, 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            CalculateFrontRightSidePoints()

            ' P0LB and P0RB lie 4 in Y from each side's hip point. P0RT lies 2 across from the
            ' centre-front neck and 2 below the upper dart point in Y.
            P0LB.X = FSideHip.X : P0LB.Y = FSideHip.Y - 4.0#
            P0RB.X = RFSideHip.X : P0RB.Y = RFSideHip.Y - 4.0#
            P0RT.X = CfNeckPt.X + 2.0# : P0RT.Y = FUDartPoint.Y + 2.0#
            ' A point 50 along from P0LB toward P0RT makes a line long enough for FindInt to meet
            ' the right neck-to-shoulder line; that meeting point becomes P0.
            Locate(P0LB, P0RT, 50.0#, dpP0)
            FindInt(P0LB, dpP0, RNeckPt, RShoulderPt, P0)
            ' A distance of −5 is passed to place P0LT from P0RT relative to the direction of P0.
            Locate(P0RT, P0, -5.0#, P0LT)

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            ' Both neckline halves go on layer 200, with giFBodySide 0 and then 1, and the flag is
            ' put back to 0 for the left shoulder and armhole.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            giFBodySide = 1
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            giFBodySide = 0
            AddLineBP(NeckPt, ShoulderPt)
            AddLineBP(RNeckPt, P0)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            Select Case udtStyle.FDarts
                Case 5
                    DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select

            ' The corners that pieces share carry matching marks: an open rectangle at P0LT
            ' (layers 200 and 202), a filled rectangle at P0RT (201 and 203), an open circle at
            ' P0LB (202 and 203) and a filled circle at P0RB (201 and 203).
            AddLineBP(P0, P0LT)
            AddLineBP(FArmDepth, P0LT)
            RectangleMarking(P0LT)

            dpP0.X = CfNeckPt.X - 2.0# : dpP0.Y = CfNeckPt.Y - 2.0#
            dpP1.X = dpP0.X : dpP1.Y = P0LT.Y + 2.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FArmDepth.X + 4.0# : dpP0.Y = FArmDepth.Y + 2.0#
            gsPieceName = "Left Front"
            DrawStyleText(dpP0, 200)

            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)

            ' From here on giFBodySide stays 1, so the right shoulder, armhole and darts use the
            ' right-side point set.
            giFBodySide = 1
            AddLineBP(P0, RShoulderPt)
            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            Select Case udtStyle.FDarts
                Case 5
                    DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
            End Select

            ' The right front's inner edge runs from P0 through P0RT down to P0RB, and it closes
            ' along the right side seam.
            AddLineBP(P0, P0RT)
            AddLineBP(P0RT, P0RB)
            FilledRectangleMarking(P0RT)
            FilledCircleMarking(P0RB)

            AddLineBP(RFArmDepth, RFSideWaist)
            AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
            AddLineBP(RFSideHip, P0RB)

            dpP0.X = RFArmDepth.X - 4.0# : dpP0.Y = RFArmDepth.Y - 2.0#
            dpP1.X = dpP0.X : dpP1.Y = 0.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = RFArmDepth.X - 4.0# : dpP0.Y = RFArmDepth.Y - 1.0#
            gsPieceName = "Right Front"
            DrawText(dpP0, 201)

            ' The lower left piece lies between the left side seam and the left armhole point, and
            ' is cut off at P0LT and P0LB.
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            AddLineBP(FArmDepth, FSideWaist)
            AddArcBP(FSideWaist, FMidHip, FSideHip)
            AddLineBP(FSideHip, P0LB)
            AddLineBP(P0LT, P0LB)
            AddLineBP(FArmDepth, P0LT)
            RectangleMarking(P0LT)
            CircleMarking(P0LB)

            dpP0.X = FArmDepth.X + 3.0# : dpP0.Y = FArmDepth.Y - 4.0#
            dpP1.X = dpP0.X : dpP1.Y = -3.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideWaist.X + 2.0# : dpP0.Y = 0.0#
            gsPieceName = "Lower Left Front"
            DrawText(dpP0, 202)

            ' The lower front is the triangle P0RT–P0LB–P0RB, which continues down both side lines
            ' to the hems.
            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)
            AddLineBP(P0RT, P0LB)
            AddLineBP(P0RT, P0RB)
            AddLineBP(P0LB, FSideHem)
            AddLineBP(P0RB, RFSideHem)
            FilledRectangleMarking(P0RT)
            CircleMarking(P0LB)
            FilledCircleMarking(P0RB)

            ' The hem markings and the straight allowance run across both side hems, because this
            ' piece spans the full front width.
            DrawMarkings(FSideHem, RFSideHem)

            If udtSetting.SeamAll > 0.0# Then
                DrawStraightFrontHemAllowance(True, RFSideHem, FSideHem)
            End If

            dpP0.X = CfNeckPt.X : dpP0.Y = P0RT.Y - 6.0#
            dpP1.X = dpP0.X : dpP1.Y = FSideHem.Y + 2.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfHem.X : dpP0.Y = CfHem.Y + 5.0#
            gsPieceName = "Lower Front"
            DrawText(dpP0, 203)

            If udtSetting.SeamAll > 0.0# Then
                AddSeams(200, colBlock1, True)
                AddSeams(201, colBlock2, True)
                AddSeams(202, colBlock3, True)
                AddSeams(203, colBlock4, True)
            End If

            ' Each extra layer gets its own offset, and layer 200 is not moved.
            dpP0.X = 4.0# : dpP0.Y = -2.0#
            SeparatePieces(201, dpP0)

            dpP0.X = 0.0# : dpP0.Y = -4.0#
            SeparatePieces(202, dpP0)

            dpP0.X = 2.0# : dpP0.Y = -10.0#
            SeparatePieces(203, dpP0)

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

End Module
