' Drafts two front pattern blocks in the active CAD drawing from body measurements and style
' settings: one front whose halves are cut by a diagonal line broken by five circles, and a
' crossover front split into two bands and two front pieces. Each routine first fills shared
' module-level points (chest, waist, hip, dart, neck, shoulder and armhole) through the Get and
' Calc helpers, then draws outlines onto numbered layers from 200 up, each with its own colour.
' The left half is drawn with giFBodySide at 0 and the right half with it at 1, using the
' R-prefixed points. Seam allowances are added per layer only when udtSetting.SeamAll is positive,
' and pieces are then shifted apart with SeparatePieces. Any exception is passed to GeneralError
' with the routine's name.
Partial Module modColorBlocks
#Region "Declarations"
#End Region
#Region "Body Block Basic"
#Region "Four Circles"
    ''' <summary>
    ''' Draws the left front on layer 200 and the right front on layer 201, split by a line from the
    ''' right shoulder point to the left side hem with five circles centred on it, then copies three
    ''' of the circles onto layers 202 to 204 as separate pieces. The measurement and point calls
    ''' must run in this order, because each later call reads points set by an earlier one.
    ''' </summary>
    Friend Sub Circles1Front()
        Try
            Dim FSize As Double
            Dim P As Double

            'sets body side
            giFBodySide = 0 ' this is initializing the left front body

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            GetCfNeckPoint(CfNeckPt)


            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Depth starts at two thirds of the Cf measurement, e.g. Cf 15 gives 10.
            Depth = udtMeas.Cf / 3 * 2

            'determine the point where the arm enters the body
            Select Case udtStyle.FDarts
                ' Style 0 has no bust dart. With Cf 15 and Cb 16, Depth is 10, CbWaist is 10 + 1 -
                ' 8 = 3 and Depth becomes 10 - (3 - 0.375) = 7.375. The armhole point is then
                ' placed Armdrop along the line from the chest point at that depth toward the hip
                ' point at the finished length, and its Y is increased by 0.5.
                Case 0
                    CbWaist = Depth + 1 - udtMeas.Cb / 2
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0

                    dpP0.X = 0 - FChest
                    dpP0.Y = Depth
                    dpP1.X = 0 - FHip
                    dpP1.Y = FrontFinLength
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

                    FArmDepth.Y = FArmDepth.Y + 0.5
                ' Any dart style builds the side bust dart first. The dart angle is measured at
                ' the upper dart point between the two dart legs, and the armhole point's Y grows
                ' by twice the bust adjustment.
                Case Else
                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            End Select

            ' Stores the armhole point in the global copy before the neckline is drawn.
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            ' Draws the left neckline on layer 200. It must come before the next lines, which read
            ' the neck and shoulder points from gdpFNeckPt and gdpFShldPt.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Only dart styles 4, 5 and 6 get upper darts computed. The drawing cases below use
            ' styles 1, 2, 4 and 5.
            Select Case udtStyle.FDarts
                Case 4, 5, 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, _
                                        UarmMid, LArmMid, FArmDepth, _
                                        SideDartAngle, ShoulderRight, ShoulderLeft, _
                                        ArmscyeTop, ArmscyeBottom)
            End Select

            ' RShoulderPt, RFSideHem and the other R-prefixed right-half points used from here on
            ' are read only after this call.
            CalculateFrontRightSidePoints()

            ' The circles are placed along this diagonal, from the right shoulder point to the
            ' left side hem.
            LegLength = modCalc.LINELENGTH(RShoulderPt, FSideHem)

            ' Centres sit at 1, 1.875, 3, 4.125 and 5 sixths of the diagonal from the side hem. A
            ' 30 inch line gives FSize 5 and centres at 5, 9.375, 15, 20.625 and 25.
            FSize = LegLength / 6

            ' P is the base radius. The circles use P, 2P, 3P, 2P and P, i.e. 1.25, 2.5, 3.75, 2.5
            ' and 1.25.
            P = 1.25

            Locate(FSideHem, RShoulderPt, FSize, P0Center)
            Locate(FSideHem, RShoulderPt, FSize * 1.875, P1Center)
            Locate(FSideHem, RShoulderPt, FSize * 3, P2Center)
            Locate(FSideHem, RShoulderPt, FSize * 4.125, P3Center)
            Locate(FSideHem, RShoulderPt, FSize * 5, P4Center)

            ' For each circle, LT and RT sit at the radius on either side across the diagonal. LB
            ' sits at the radius toward the side hem and RB at the radius toward the shoulder, so
            ' LB and RB are the ends of the diameter lying on the diagonal.
            LinePt(P0Center, FSideHem, FSize, -gdRAngle, P0LT)
            Locate(P0Center, P0LT, P, P0LT)
            Locate(P0Center, P0LT, 0 - P, P0RT)
            Locate(P0Center, FSideHem, P, P0LB)
            Locate(P0Center, FSideHem, 0 - P, P0RB)

            LinePt(P1Center, FSideHem, FSize * 2, -gdRAngle, P1LT)
            Locate(P1Center, P1LT, P * 2, P1LT)
            Locate(P1Center, P1LT, 0 - (P * 2), P1RT)
            Locate(P1Center, FSideHem, P * 2, P1LB)
            Locate(P1Center, FSideHem, 0 - (P * 2), P1RB)

            LinePt(P2Center, FSideHem, FSize * 3, -gdRAngle, P2LT)
            Locate(P2Center, P2LT, P * 3, P2LT)
            Locate(P2Center, P2LT, 0 - (P * 3), P2RT)
            Locate(P2Center, FSideHem, P * 3, P2LB)
            Locate(P2Center, FSideHem, 0 - (P * 3), P2RB)

            LinePt(P3Center, FSideHem, FSize * 4, -gdRAngle, P3LT)
            Locate(P3Center, P3LT, P * 2, P3LT)
            Locate(P3Center, P3LT, 0 - (P * 2), P3RT)
            Locate(P3Center, FSideHem, P * 2, P3LB)
            Locate(P3Center, FSideHem, 0 - (P * 2), P3RB)

            LinePt(P4Center, FSideHem, FSize * 5, -gdRAngle, P4LT)
            Locate(P4Center, P4LT, P, P4LT)
            Locate(P4Center, P4LT, 0 - P, P4RT)
            Locate(P4Center, FSideHem, P, P4LB)
            Locate(P4Center, FSideHem, 0 - P, P4RB)

            ' The left front outline goes onto layer 200 in the first block colour.
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' Silhouette 2 (dolman) replaces the armhole, side seam and upper darts with a single
            ' dolman outline.
            Select Case udtStyle.Silhouette
                Case 2
                    DrawLeftSideDolmanFront(NeckPt, ShoulderPt, 200, colBlock1)
                Case Else
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, _
                                     UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
                    DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
                    Select Case udtStyle.FDarts
                        Case 1, 2, 4, 5
                            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, _
                                                    ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, _
                                                    SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
                    End Select
            End Select

            ' When the hem sweep or waist fit is style 2, the side runs straight from waist to
            ' hem. Otherwise it curves through the mid-hip to the side hip and then runs straight
            ' to the hem.
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(FSideHip, FSideHem)
            End If

            ' Setting the side flag to 1 makes the same neckline call draw the right half, with
            ' identical arguments.
            giFBodySide = 1
            'Moves the working side to the right for the second half of the drawing

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)

            ' The layer is still 200 here, so the left front receives the half of each circle that
            ' bulges toward LT.
            AddArcBP(P0LB, P0LT, P0RB)
            AddArcBP(P1LB, P1LT, P1RB)
            AddArcBP(P2LB, P2LT, P2RB)
            AddArcBP(P3LB, P3LT, P3RB)
            AddArcBP(P4LB, P4LT, P4RB)
            ' The cut line runs between the circles, from RShoulderPt to circle 4, between each
            ' pair of circles, and from circle 0 to the side hem. It skips the diameter inside
            ' each circle.
            AddLineBP(RShoulderPt, P4RB)
            AddLineBP(P4LB, P3RB)
            AddLineBP(P3LB, P2RB)
            AddLineBP(P2LB, P1RB)
            AddLineBP(P1LB, P0RB)
            AddLineBP(P0LB, FSideHem)


            ' The left front grainline starts 4 left of and 2 from the centre front neck point and
            ' ends at Y = 1.
            dpP0.X = CfNeckPt.X - 4
            dpP0.Y = CfNeckPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)

            ' The right front, on layer 201, gets the other half of each circle (through RT) and
            ' the same cut line, so the two fronts share the diagonal edge.
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)
            Select Case udtStyle.Silhouette
                Case 2
                    DrawRightSideDolmanFront(ShoulderPt, 201, colBlock2)
                Case Else
                    DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, _
                                     RArmscyeTop, RArmscyeBottom, RLArmMid)

                    Select Case udtStyle.FDarts
                        Case 1, 2, 4, 5
                            DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, _
                                                RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, _
                                                RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
                    End Select
                    DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)
            End Select
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                AddLineBP(RFSideWaist, RFSideHem)
            Else
                AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
                AddLineBP(RFSideHip, RFSideHem)
            End If
            ' These are the halves through RT, the opposite side of each circle from the left
            ' front.
            AddArcBP(P0LB, P0RT, P0RB)
            AddArcBP(P1LB, P1RT, P1RB)
            AddArcBP(P2LB, P2RT, P2RB)
            AddArcBP(P3LB, P3RT, P3RB)
            AddArcBP(P4LB, P4RT, P4RB)
            AddLineBP(RShoulderPt, P4RB)
            AddLineBP(P4LB, P3RB)
            AddLineBP(P3LB, P2RB)
            AddLineBP(P2LB, P1RB)
            AddLineBP(P1LB, P0RB)
            AddLineBP(P0LB, FSideHem)


            '==========Draw Center Front==========
            Select Case udtStyle.HemlineSweep
                Case 2
                    AddArcBP(FSideHem, CfHem, RFSideHem)
                Case Else
                    AddLineBP(FSideHem, RFSideHem)
            End Select

            dpP0.X = P4LB.X + 2
            dpP0.Y = P4LB.Y - 3
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' ============== Draw the First Block ============
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)

            AddArcBP(P0LB, P0RT, P0RB)
            AddLineBP(P0LB, P0RB)

            ' The grainline is vertical at RB's X, kept 0.25 inside the LB and RB heights.
            dpP0.X = P0RB.X
            dpP0.Y = P0LB.Y + 0.25
            dpP1.X = dpP0.X
            dpP1.Y = P0RB.Y - 0.25
            DrawGrainline(dpP0, dpP1)

            dpP0.X = P0RB.X - 0.25
            dpP0.Y = P0RB.Y - 1
            gsPieceName = "Small Circle"
            AddText(dpP0, gsPieceName, 0, 0.125) 'add a 1/8" text



            ' ================= DRaw the Second Block =================
            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)

            AddArcBP(P1LB, P1RT, P1RB)
            AddLineBP(P1LB, P1RB)

            dpP0.X = P1RB.X
            dpP0.Y = P1LB.Y + 0.25
            dpP1.X = dpP0.X
            dpP1.Y = P1RB.Y - 0.25
            DrawGrainline(dpP0, dpP1)

            dpP0.X = P1RB.X - 0.25
            dpP0.Y = P1RB.Y - 2
            gsPieceName = "Medium Circle"
            AddText(dpP0, gsPieceName, 0, 0.125) 'add a 1/8" text


            ' ================ Draw the Third Block =========
            gActiveCAD.SetLayer(-1, 204)
            gActiveCAD.SetColor(-1, colBlock5)

            AddArcBP(P2LB, P2RT, P2RB)
            AddLineBP(P2LB, P2RB)

            dpP0.X = P2RB.X
            dpP0.Y = P2LB.Y + 0.25
            dpP1.X = dpP0.X
            dpP1.Y = P2RB.Y - 0.25
            DrawGrainline(dpP0, dpP1)

            dpP0.X = P2RB.X - 0.5
            dpP0.Y = P2RB.Y - 3
            gsPieceName = "Large Circle"
            AddText(dpP0, gsPieceName, 0, 0.25) 'add a 1/4" text


            '================================================================
            '                  PUT SEAMS IN
            '================================================================

            If udtSetting.SeamAll > 0 Then
                AddSeams(200, colBlock1, True)

            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(201, colBlock2, True)

            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(202, colBlock3, True)

            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(203, colBlock4, True)

            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(204, colBlock5, True)
            End If

            '============================================================
            '           PUT TEXT ON BLOCK OF FILE
            '============================================================
            dpP0.X = CfNeckPt.X - 2
            dpP0.Y = CfNeckPt.Y - 3
            gsPieceName = "Left Front"
            DrawStyleText(dpP0, 200)

            dpP0.X = RFArmDepth.X - 4
            dpP0.Y = RFArmDepth.Y
            gsPieceName = "Right Front"
            DrawText(dpP0, 201)


            ' ===============================================================================
            ' ================ Separate the pieces such that they can be seen clearly =======
            ' ================================================================================
            dpP0.X = 6
            dpP0.Y = 0

            SeparatePieces(201, dpP0)

            dpP0.X = RFSideHem.X + 18
            dpP0.Y = 0

            SeparatePieces(202, dpP0)

            dpP0.X = RFSideHem.X + 16
            dpP0.Y = 2

            SeparatePieces(203, dpP0)

            dpP0.X = RFSideHem.X + 14
            dpP0.Y = 4

            SeparatePieces(204, dpP0)

        Catch ex As Exception
            ' Any failure is reported with this routine's name, and the rest of the drawing is
            ' skipped.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
#End Region ' end four circles on fold
#Region "CrossOver"
    ''' <summary>
    ''' Drafts a crossover front as four pieces: left band (200), left front (201), right band (202)
    ''' and right front (203). The two bands run diagonally from each neck edge toward the opposite
    ''' hem and cross each other.
    ''' </summary>
    Friend Sub Crossover2Front()
        Try
            'sets body side
            giFBodySide = 0 ' this is initializing the left front body

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            ' Unlike the circle routine, the neck and shoulder points are computed here directly
            ' rather than by drawing the neckline. They must exist before gdpFNeckPt and
            ' gdpFShldPt are read below.
            CalcNeckline()

            CalcNeckShoulderPoints(BustAdj)

            GetCfNeckPoint(CfNeckPt)


            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' dBandWidth is the width of each crossover band, both along the shoulder and at the
            ' hem.
            dBandWidth = 2

            Depth = udtMeas.Cf / 3 * 2

            'determine the point where the arm enters the body
            Select Case udtStyle.FDarts
                ' Same armhole placement as the dartless case of the circle front. Cf 15 and Cb 16
                ' give Depth 7.375, then Armdrop along the chest-to-hip line plus 0.5 in Y.
                Case 0
                    CbWaist = Depth + 1 - udtMeas.Cb / 2
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0

                    dpP0.X = 0 - FChest
                    dpP0.Y = Depth
                    dpP1.X = 0 - FHip
                    dpP1.Y = FrontFinLength

                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

                    FArmDepth.Y = FArmDepth.Y + 0.5

                Case Else

                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            End Select


            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Select Case udtStyle.FDarts
                Case 4, 5, 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, _
                                        UarmMid, LArmMid, FArmDepth, _
                                        SideDartAngle, ShoulderRight, ShoulderLeft, _
                                        ArmscyeTop, ArmscyeBottom)

            End Select

            CalculateFrontRightSidePoints()  'calculates points for right side of block 

            ' P0 and P1 mark the band width along each shoulder, measured from its neck point.
            Locate(NeckPt, ShoulderPt, dBandWidth, P0)
            Locate(RNeckPt, RShoulderPt, dBandWidth, P1)

            ' Hem points are stepped in from each side hem. With FSideHem.X = -10 and RFSideHem.X
            ' = 10, P1RB is 8, P1LB 6, P2LB -8 and P2RB -6.
            P1RB.X = RFSideHem.X - dBandWidth
            P1RB.Y = RFSideHem.Y

            P1LB.X = P1RB.X - dBandWidth
            P1LB.Y = P1RB.Y

            P2LB.X = FSideHem.X + dBandWidth
            P2LB.Y = FSideHem.Y

            P2RB.X = P2LB.X + dBandWidth
            P2RB.Y = P2LB.Y

            ' P2LT and P2RT are where the right band's edges cross the left band's edges. They are
            ' used as the bend points of the right band outline.
            FindInt(RNeckPt, P2LB, P0, P1LB, P2LT)
            FindInt(P1, P2RB, NeckPt, P1RB, P2RT)

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)

            ' The left band runs from the left neck and shoulder edge down to the right hem,
            ' between P1LB and P1RB.
            AddLineBP(NeckPt, P1RB)
            AddLineBP(P0, P1LB)
            AddLineBP(NeckPt, P0)
            AddLineBP(P1LB, P1RB)

            '============================================================
            '           PUT TEXT ON AND GRAILINE ON BLOCK
            '============================================================

            dpP0.X = NeckPt.X - 0.25
            dpP0.Y = NeckPt.Y - 1
            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y - 5

            DrawGrainline(dpP0, dpP1)

            dpP0.X = -2.25
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Left Front Band"
            DrawText(dpP0, 200)

            '================================================================
            '                DRAW SECOND LAYER OF(201) IN
            '================================================================


            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)


            ' The left front reuses the band's lower edge from P0 to P1LB, so the two pieces share
            ' that seam line.
            AddLineBP(P0, P1LB)
            DrawBustPt()

            AddLineBP(P0, ShoulderPt)


            Select Case udtStyle.Silhouette
                Case 2
                    DrawLeftSideDolmanFront(NeckPt, ShoulderPt, 201, colBlock2)

                Case Else
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, _
                                             FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

                    DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

                    Select Case udtStyle.FDarts
                        Case 1, 2, 4, 5
                            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, _
                                                ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, _
                                                SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

                    End Select
            End Select



            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(FSideHip, FSideHem)
            End If


            ' The left front hem runs from the side hem to where the band meets the hem.
            AddLineBP(FSideHem, P1LB)

            '============================================================
            '           PUT TEXT ON AND GRAILINE ON BLOCK
            '============================================================

            dpP0.X = NeckPt.X
            dpP0.Y = 1
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2

            DrawGrainline(dpP0, dpP1)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Left Front"
            DrawStyleText(dpP0, 201)

            ' ============== Draw the Third Block ============

            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)

            ' The right band follows its two edges through the crossing points P2LT and P2RT,
            ' closing along the hem between P1LB and P1RB.
            AddLineBP(RNeckPt, P1)
            AddLineBP(RNeckPt, P2LT)
            AddLineBP(P2LT, P1LB)

            AddLineBP(P1, P2RT)
            AddLineBP(P2RT, P1RB)
            AddLineBP(P1LB, P1RB)

            '============================================================
            '           PUT TEXT ON AND GRAILINE ON BLOCK
            '============================================================

            dpP0.X = RNeckPt.X + 0.25
            dpP0.Y = NeckPt.Y - 1
            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y - 5

            DrawGrainline(dpP0, dpP1)

            dpP0.X = 1
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Right Front Band"
            DrawText(dpP0, 202)

            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)

            ' The side flag switches only now, so both band layers and the left front were drawn
            ' as the left side. DrawBustPt below therefore marks the right side.
            giFBodySide = 1  ' sets working side to the right for the second half of the drawing

            DrawBustPt()
            AddLineBP(P1, RShoulderPt)

            Select Case udtStyle.Silhouette
                Case 2
                    DrawRightSideDolmanFront(ShoulderPt, 203, colBlock4)

                Case Else
                    DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, _
                          RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

                    Select Case udtStyle.FDarts
                        Case 1, 2, 4, 5
                            DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, _
                                                 RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, _
                                                 RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
                    End Select
                    DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)
            End Select

            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                AddLineBP(RFSideWaist, RFSideHem)
            Else
                AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
                AddLineBP(RFSideHip, RFSideHem)
            End If

            ' The right front's inner edge repeats the right band's P1–P2RT–P1RB edge, then runs
            ' along the hem to the right side hem.
            AddLineBP(P1, P2RT)
            AddLineBP(P2RT, P1RB)
            AddLineBP(P1RB, RFSideHem)

            '============================================================
            '           PUT TEXT ON AND GRAILINE ON BLOCK
            '============================================================

            dpP0.X = RFSideWaist.X - 1
            dpP0.Y = 3
            dpP1.X = dpP0.X
            dpP1.Y = -4

            DrawGrainline(dpP0, dpP1)

            dpP0.X = RFArmDepth.X - 5
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Right Front"
            DrawText(dpP0, 203)

            '================================================================
            '                  PUT SEAMS IN
            '================================================================

            If udtSetting.SeamAll > 0 Then
                AddSeams(200, colBlock1, True)

            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(201, colBlock2, True)

            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(202, colBlock3, True)

            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(203, colBlock4, True)

            End If

            ' ===============================================================================
            ' ================ Separate the pieces such that they can be seen clearly =======
            ' ================================================================================
            dpP0.X = 6
            dpP0.Y = 0

            SeparatePieces(200, dpP0)

            dpP0.X = 15
            dpP0.Y = 0

            SeparatePieces(202, dpP0)

            dpP0.X = 25
            dpP0.Y = 0

            SeparatePieces(203, dpP0)

        Catch ex As Exception
            ' Errors are reported with this routine's name, and any remaining steps are skipped.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
#End Region ' end CrossOver

#End Region 'Draw body block
#Region "Draw Back"

#End Region ' draw back
End Module
