' Drafts a straight front pattern split into thirteen colour-blocked sections. Measurements, the
' dart and the side-seam geometry are worked out first, along with the neck, shoulder and armhole
' points and the right-side counterparts. Band corners P0 to P6 are then derived from dBandWidth.
' Each section is drawn on its own layer from 200 to 212 with its own colour, and seam allowances
' are added when SeamAll is positive. Finally SeparatePieces runs per layer, so all points must be
' settled before any drawing. The module-level scratch points dpP0 and dpP1 are reused throughout
' and overwritten between steps.
Partial Module modColorBlocks

    ''' <summary>
    ''' Exceptions are not rethrown but passed to GeneralError, so a failure partway through leaves
    ''' any layers already drawn in place.
    ''' </summary>
    Friend Sub Mondrian1StraightFront()
        Try
            'Intialize Block Amounts for the Color Blocks
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            GetCfNeckPoint(CfNeckPt)
            ' Every band is sized from this width: the neck strip radius is 0.75, the P2, P3 and
            ' P4 strips are 1.5 wide, and the hem bands sit 3 and 4.5 above FSideHem.
            dBandWidth = 1.5
            ' Two thirds of the centre-front measurement, so a Cf of 15 gives 10.
            Depth = (udtMeas.Cf / 3) * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)


            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'ASSIGNING SEPARATLY ARMDEPTH FOR LATER USE.
            FArmDepth.Y += BustAdj * 2
            ' The global copy is taken after BustAdj * 2 is added, so a BustAdj of 0.5 stores a
            ' depth raised by 1.
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y


            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


            CalculateFrontRightSidePoints()

            ' A reference point 0.25 left of the centre-front neck is passed with radius
            ' dBandWidth / 2, and the located result is written into P0LT, the left edge of the
            ' neck strip.
            dpP1.X = CfNeckPt.X - 0.25

            dpP1.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP1, NeckPt, dBandWidth / 2, P0LT)

            ' The same step mirrored 0.25 to the right yields P0RT, the right edge of the neck
            ' strip.
            dpP1.X = CfNeckPt.X + 0.25

            dpP1.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP1, RNeckPt, dBandWidth / 2, P0RT)

            ' P1LT and P1RT are taken 1 unit from the arm depth toward the unmoved side tops,
            ' before those tops are shifted below.
            Locate(FArmDepth, SideTop, 1, P1LT)
            Locate(RFArmDepth, RSideTop, 1, P1RT)

            'CALCULATING SIDETOP AND SIDEBOTTOM POINTS

            LegLength = LINELENGTH(SideTop, SideBottom)

            ' SideTop is overwritten with the point 2.5 from FArmDepth, which leaves a gap of
            ' exactly one band width below P1LT for Section 4.
            Locate(FArmDepth, SideTop, 1 + dBandWidth, SideTop)
            Locate(RFArmDepth, RSideTop, 1 + dBandWidth, RSideTop)

            'SOLVING THE PROBLEM OF HAVING SEPARATE SIDETOP POINTS.

            FUDartPoint.Y = SideTop.Y
            ' Both dart points take the left SideTop height so the blocks share one horizontal.
            ' With SideTop.Y at 20 and LegLength at 3, SideBottom.Y becomes 17.
            RFUDartPoint.Y = SideTop.Y
            SideBottom.Y = SideTop.Y - LegLength
            RSideBottom.Y = SideBottom.Y


            ' P3 is a vertical strip one band wide, ending at RFUDartPoint.X and running from dart
            ' height down to the hip line.
            P3LT.X = RFUDartPoint.X - dBandWidth
            P3LT.Y = RFUDartPoint.Y
            P3LB.X = P3LT.X
            P3LB.Y = FSideHip.Y
            P3RB.X = RFUDartPoint.X
            P3RB.Y = FSideHip.Y

            ' P2 is the horizontal band one band width below the hip line, spanning the left and
            ' right side hips.
            P2LB.X = FSideHip.X
            P2LB.Y = FSideHip.Y - dBandWidth
            P2RB.X = RFSideHip.X
            P2RB.Y = P2LB.Y

            ' P5 sits three band widths above the hem and P6 sits two, so Section 12 is one band
            ' tall and Section 13 is two.
            P5LT.X = FSideHem.X
            P5LT.Y = FSideHem.Y + (dBandWidth * 2 + dBandWidth)

            P5RT.X = RFSideHem.X
            P5RT.Y = P5LT.Y

            P6LT.X = FSideHem.X
            P6LT.Y = FSideHem.Y + dBandWidth * 2
            P6RT.X = RFSideHem.X
            P6RT.Y = P6LT.Y


            ' P4 continues the P3 strip at the same x, from the P2 line down to the P5 line.
            P4RT.X = RFUDartPoint.X

            P4RT.Y = P2LB.Y
            P4LT.X = RFUDartPoint.X - dBandWidth
            P4LT.Y = P4RT.Y
            P4LB.X = P4LT.X
            P4LB.Y = P5LT.Y
            P4RB.X = RFUDartPoint.X
            P4RB.Y = P4LB.Y



            'BLOCK 1   BODICE FRONT LEFT
            'DRAWING COLOR BLOCK 1
            gActiveCAD.SetLayer(-1, 200)

            gActiveCAD.SetColor(-1, colBlock1)
            ' The radius here is 0.75 + 0.25 = 1, and dpP1 is overwritten with the located point,
            ' which then serves as the arc's middle point.
            dpP1.X = CfNeckPt.X - 0.25

            dpP1.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP1, NeckPt, dBandWidth / 2 + 0.25, dpP1)
            AddArcBP(P0LT, dpP1, NeckPt)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)




            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)


            AddLineBP(FArmDepth, P1LT)
            ' The front side seam length is accumulated across Sections 1, 4 and 5, adding
            ' FArmDepth to P1LT, then P1LT to SideTop, then SideBottom to FSideWaist.
            gdFSideseamLength = LINELENGTH(FArmDepth, P1LT)


            ' The vertical edge from P0LT and the bottom edge from P1LT both end at the corner
            ' (P0LT.X, P1LT.Y), closing Section 1.
            dpP0.X = P0LT.X
            dpP0.Y = P1LT.Y
            AddLineBP(P0LT, dpP0)
            dpP0.X = P0LT.X
            dpP0.Y = P1LT.Y
            AddLineBP(P1LT, dpP0)
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y
            ' Each section assigns the shared gsPieceName immediately before its text call on that
            ' section's layer.
            gsPieceName = "Section 1"
            DrawStyleText(dpP0, 200)


            'BLOCK 2   BODICE FRONT RIGHT
            gActiveCAD.SetLayer(-1, 201)

            gActiveCAD.SetColor(-1, colBlock2)
            ' Section 2 is the centre neck strip between P0LT and P0RT, closed at the P1 height on
            ' each side.
            AddArcBP(P0LT, CfNeckPt, P0RT)

            dpP0.X = P0LT.X
            dpP0.Y = P1LT.Y
            AddLineBP(P0LT, dpP0)
            dpP1.X = P0RT.X
            dpP1.Y = P1RT.Y
            AddLineBP(P0RT, dpP1)
            AddLineBP(dpP0, dpP1)

            dpP0.X = P0LT.X + 0.125
            dpP0.Y = RArmscyeTop.Y
            gsPieceName = "Section 2"
            DrawText(dpP0, 201)



            'ADDING FRONT RIGHT NECK POINT TO RIGHT SHOULDERSEAM
            gActiveCAD.SetLayer(-1, 212)
            gActiveCAD.SetColor(-1, colBlock13)
            dpP1.X = CfNeckPt.X + 0.25
            dpP1.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP1, RNeckPt, dBandWidth / 2 + 0.25, dpP1)
            AddArcBP(P0RT, dpP1, RNeckPt)

            DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)
            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            AddLineBP(RFArmDepth, P1RT)
            dpP1.X = P0RT.X
            dpP1.Y = P1RT.Y
            AddLineBP(P0RT, dpP1)
            dpP1.X = P0RT.X
            dpP1.Y = P1RT.Y
            AddLineBP(P1RT, dpP1)
            dpP0.X = P0RT.X + 2
            dpP0.Y = CfNeckPt.Y - 2
            gsPieceName = "Section 3"
            DrawText(dpP0, 212)




            'BLOCK 4  BODICE FRONT RIGHT
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            ' Section 4 is the band between the P1 line and the moved side tops, one band width
            ' tall.
            AddLineBP(P1LT, P1RT)
            AddLineBP(SideTop, RSideTop)
            AddLineBP(P1LT, SideTop)
            gdFSideseamLength += LINELENGTH(P1LT, SideTop)
            AddLineBP(P1RT, RSideTop)

            ' The grainline runs along the centre front, inset 0.125 from the top and bottom edges
            ' of the band.
            dpP0.X = CfNeckPt.X
            dpP0.Y = P1LT.Y - 0.125
            dpP1.X = dpP0.X
            dpP1.Y = SideTop.Y + 0.125
            DrawGrainline(dpP0, dpP1)
            dpP0.X = CfNeckPt.X - 4
            dpP0.Y = P1LT.Y - 0.5
            gsPieceName = "Section 4"
            DrawText(dpP0, 202)

            'BLOCK 5  BODICE FRONT LEFT
            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)

            AddLineBP(SideBottom, FUDartPoint)
            AddLineBP(FUDartPoint, P3LT)

            AddLineBP(SideBottom, FSideWaist)
            gdFSideseamLength += LINELENGTH(SideBottom, FSideWaist)


            ' A WaistFit of 2 gives a straight side seam from waist to hip, and any other value
            ' gives a curve through FMidHip.
            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            AddLineBP(P3LT, P3LB)
            AddLineBP(FSideHip, P3LB)
            dpP0.X = SideBottom.X + 4
            dpP0.Y = SideBottom.Y - 2
            gsPieceName = "Section 5"
            DrawText(dpP0, 203)

            'BLOCK 6  BODICE FRONT RIGHT
            gActiveCAD.SetLayer(-1, 204)
            gActiveCAD.SetColor(-1, colBlock5)
            ' Section 6 is the P3 strip itself, whose left edge is shared with Section 5.
            AddLineBP(P3LT, RFUDartPoint)
            AddLineBP(P3LT, P3LB)
            AddLineBP(RFUDartPoint, P3RB)
            AddLineBP(P3LB, P3RB)
            dpP0.X = P3LT.X + 0.125
            dpP0.Y = P3LT.Y - 2
            gsPieceName = "Section 6"
            DrawText(dpP0, 204)

            'BLOCK 7   FRONT RIGHT
            gActiveCAD.SetLayer(-1, 205)
            gActiveCAD.SetColor(-1, colBlock6)
            ' Section 7 mirrors Section 5 using the right-side points and the right edge of the P3
            ' strip.
            AddLineBP(RSideBottom, RFUDartPoint)
            AddLineBP(RSideBottom, RFSideWaist)


            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(RFSideWaist, RFSideHip)
                Case Else
                    AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
            End Select

            AddLineBP(RFUDartPoint, P3RB)
            AddLineBP(RFSideHip, P3RB)
            dpP0.X = RFUDartPoint.X + 2
            dpP0.Y = RSideBottom.Y - 2
            gsPieceName = "Section 7"
            DrawText(dpP0, 205)

            'BLOCK 8   FRONT RIGHT
            gActiveCAD.SetLayer(-1, 206)


            gActiveCAD.SetColor(-1, colBlock7)
            ' Section 8 is the band between the hip line and P2.
            AddLineBP(FSideHip, RFSideHip)
            AddLineBP(FSideHip, P2LB)
            AddLineBP(RFSideHip, P2RB)
            AddLineBP(P2LB, P2RB)
            dpP0.X = CfNeckPt.X
            dpP0.Y = FSideHip.Y - 0.125
            dpP1.X = dpP0.X
            dpP1.Y = P2LB.Y + 0.125
            DrawGrainline(dpP0, dpP1)
            dpP0.X = CfNeckPt.X - 4
            dpP0.Y = FSideHip.Y - 0.5
            gsPieceName = "Section 8"
            DrawText(dpP0, 206)


            'BLOCK 9   FRONT LEFT
            gActiveCAD.SetLayer(-1, 207)
            gActiveCAD.SetColor(-1, colBlock8)
            ' Section 9 runs from the left P2 corner down to P5 and is bounded on the right by the
            ' left edge of the P4 strip.
            AddLineBP(P2LB, P4LT)
            AddLineBP(P2LB, P5LT)
            AddLineBP(P4LT, P4LB)
            AddLineBP(P4LB, P5LT)

            dpP0.X = P2LB.X + 4
            dpP0.Y = P2LB.Y - 2
            gsPieceName = "Section 9"
            DrawText(dpP0, 207)

            ' BLOCK 10  FRONT RIGHT
            gActiveCAD.SetLayer(-1, 208)
            gActiveCAD.SetColor(-1, colBlock9)
            AddLineBP(P4LT, P4RT)
            AddLineBP(P4LT, P4LB)

            AddLineBP(P4RT, P4RB)
            AddLineBP(P4LB, P4RB)


            dpP0.X = P4LT.X + 0.125
            dpP0.Y = P4LT.Y - 2
            gsPieceName = "Section 10"
            DrawText(dpP0, 208)


            'BLOCK 11   FRONT RIGHT
            gActiveCAD.SetLayer(-1, 209)
            gActiveCAD.SetColor(-1, colBlock10)
            ' Section 11 mirrors Section 9 on the right of the P4 strip.
            AddLineBP(P2RB, P4RT)
            AddLineBP(P4RT, P4RB)
            AddLineBP(P2RB, P5RT)
            AddLineBP(P4RB, P5RT)

            dpP0.X = P4RT.X + 2
            dpP0.Y = P4RT.Y - 2
            gsPieceName = "Section 11"
            DrawText(dpP0, 209)

            'BLOCK 12 FRONT RIGHT
            gActiveCAD.SetLayer(-1, 210)
            gActiveCAD.SetColor(-1, colBlock11)
            AddLineBP(P5LT, P5RT)
            AddLineBP(P5LT, P6LT)
            AddLineBP(P5RT, P6RT)
            AddLineBP(P6LT, P6RT)

            dpP0.X = CfNeckPt.X
            dpP0.Y = P5LT.Y - 0.125
            dpP1.X = dpP0.X
            dpP1.Y = P6LT.Y + 0.125
            DrawGrainline(dpP0, dpP1)
            dpP0.X = CfNeckPt.X - 4
            dpP0.Y = P5LT.Y - 0.5
            gsPieceName = "Section 12"
            DrawText(dpP0, 210)


            'BLOCK 13  FRONT RIGHT
            gActiveCAD.SetLayer(-1, 211)
            gActiveCAD.SetColor(-1, colBlock12)
            AddLineBP(P6LT, P6RT)
            ' Only the bottom section carries the hemline and the hem allowance.
            AddLineBP(P6LT, FSideHem)
            AddLineBP(P6RT, RFSideHem)
            DrawHemline(FSideHem, RFSideHem)


            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(True, RFSideHem, FSideHem)


            dpP0.X = CfNeckPt.X
            dpP0.Y = P6LT.Y - 0.125
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 0.125
            DrawGrainline(dpP0, dpP1)
            dpP0.X = CfNeckPt.X - 4
            dpP0.Y = P6LT.Y - 1
            gsPieceName = "Section 13"
            DrawText(dpP0, 211)

            'Show Seamallowances

            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, True)
            ' Seams are added layer by layer with each layer's own colour, covering every layer
            ' from 200 to 212.
            If udtSetting.SeamAll > 0 Then AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then AddSeams(202, colBlock3, True)
            If udtSetting.SeamAll > 0 Then AddSeams(203, colBlock4, True)
            If udtSetting.SeamAll > 0 Then AddSeams(204, colBlock5, True)
            If udtSetting.SeamAll > 0 Then AddSeams(205, colBlock6, True)
            If udtSetting.SeamAll > 0 Then AddSeams(206, colBlock7, True)
            If udtSetting.SeamAll > 0 Then AddSeams(207, colBlock8, True)
            If udtSetting.SeamAll > 0 Then AddSeams(208, colBlock9, True)
            If udtSetting.SeamAll > 0 Then AddSeams(209, colBlock10, True)
            If udtSetting.SeamAll > 0 Then AddSeams(210, colBlock11, True)
            If udtSetting.SeamAll > 0 Then AddSeams(211, colBlock12, True)
            If udtSetting.SeamAll > 0 Then AddSeams(212, colBlock13, True)


            'Separate Pieces

            dpP0.X = -3
            dpP0.Y = 6
            SeparatePieces(200, dpP0)
            dpP0.X = 0
            SeparatePieces(201, dpP0)

            dpP0.X = 3
            SeparatePieces(212, dpP0)

            dpP0.X = 0

            dpP0.Y = 3
            SeparatePieces(202, dpP0)

            dpP0.X = -3

            dpP0.Y = 0
            SeparatePieces(203, dpP0)

            dpP0.X = 3
            SeparatePieces(205, dpP0)
            dpP0.X = 0

            dpP0.Y = -3
            SeparatePieces(206, dpP0)

            dpP0.X = -3

            dpP0.Y = -6
            SeparatePieces(207, dpP0)

            dpP0.X = 0
            SeparatePieces(208, dpP0)

            dpP0.X = 3
            SeparatePieces(209, dpP0)

            dpP0.X = 0

            dpP0.Y = -9
            SeparatePieces(210, dpP0)

            dpP0.X = 0

            dpP0.Y = -12
            SeparatePieces(211, dpP0)

        Catch ex As Exception
            ' The method name is read by reflection so that the error report names this drafting
            ' routine.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

End Module
