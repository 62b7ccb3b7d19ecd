' Draws the front and back pattern pieces for the "Diamonds" and "Flower Power" color-block styles
' on the active CAD drawing, one layer per cut piece. Each routine first fills module-level
' measurements and key points through the Get/Calc helpers, then works out its style-specific seam
' points, draws each piece on its own layer and color, adds seam allowances when
' udtSetting.SeamAll is positive, and finally shifts the layers apart with SeparatePieces. The
' routines share module state (Depth, FArmDepth, FUDartPoint, P0–P5, dpP0/dpP1, gsPieceName, the
' body-side flags), so each helper must run after the values it reads have been set. Any exception
' is reported through GeneralError under the method's own name.
Imports CADEngineCameo.NET

Partial Module modColorBlocks

#Region "Diamonds"
    ''' <summary>
    ''' Drafts the front as five pieces: the main front block on layer 100, Top Diamond (101),
    ''' Middle Front (102), Bottom Diamond (103) and Lower Front (108), all meeting at the
    ''' center-front waist point (0,0).
    ''' </summary>
    Friend Sub Diamonds1Front()
        Try
            ' giFBodySide 0 selects the left front for the shared drawing helpers.
            giFBodySide = 0     'front body side

            GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Call GetCfNeckPoint(CfNeckPt)

            ' With front darts, the armhole depth comes from the side bust dart and is raised by
            ' the bust adjustment; without darts it is placed on the chest-to-hip line.
            Select Case udtStyle.FDarts
                Case Is <> 0
                    Call CalcSheathSideBustDart(SideTop, SideBottom,
                                        FSideWaist, FArmDepth,
                                        SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
                    ' Example: BustAdj 0.5 raises the arm depth by 1.
                    FArmDepth.Y += BustAdj * 2

                Case Else
                    ' Depth here is whatever module value is current; it cancels out: Depth -
                    ' (Depth + 1 - Cb/2 - 0.375) leaves Cb/2 - 0.625, so Cb 16 gives CbWaist 3
                    ' from Depth 10 and a final Depth of 7.375.
                    CbWaist = Depth + 1 - udtMeas.Cb / 2
                    Depth -= CbWaist - 0.375
                    SideDartAngle = 0
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength
                    ' Walks udtSetting.Armdrop along the line from the chest point at Depth toward
                    ' the hip point at the finished front length to place FArmDepth.
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

                    FArmDepth.Y = FArmDepth.Y + 1 / 2


            End Select

            ' Copies the final arm depth to the module-wide point so routines that read
            ' gdpFArmDepth see the value chosen by this style.
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            '        '' center shldrpt on dartpt
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Only dart styles 4 to 7 get upper front darts; other values leave
            ' ShoulderRight/ShoulderLeft and the armscye points as set earlier.
            Select Case udtStyle.FDarts
                Case 4 To 7
                    Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint,
                                UarmMid, LArmMid, FArmDepth, SideDartAngle,
                                ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            Call CalculateFrontRightSidePoints()

            'Get waist point
            CfWaistPt.X = 0
            CfWaistPt.Y = 0

            'Get neck point
            P0.X = CfNeckPt.X
            P0.Y = FUDartPoint.Y + 1

            'Get breast band width
            dBandWidth = LINELENGTH(CfWaistPt, FArmDepth)

            ' P1, the side corner of the top diamond, is a third of the way to the arm depth: 5
            ' units along in that example, at (-3, 4).
            Locate(CfWaistPt, FArmDepth, dBandWidth / 3, P1)

            'Get leg length
            LegLength = LINELENGTH(CfWaistPt, P0)

            P2LT.X = CfNeckPt.X

            P2LT.Y = CfWaistPt.Y - LegLength
            ' P2RT reuses a third of dBandWidth, not a third of the waist-to-side-hip distance, so
            ' both diamond side corners are the same distance from the waist point.
            Call Locate(CfWaistPt, FSideHip, dBandWidth / 3, P2RT)

            Call GetLayer(iLayerNum, colLayerColor, 1)

            '        '' Draw bust points on Body Blocks
            Call DrawBustPt()

            '        '' Draw original blocks
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom,
                            ShoulderLeft, ShoulderRight,
                            ArmscyeTop, ArmscyeBottom,
                            SideDartCenter, SideDartPt,
                            FArmDepth, FSideWaist)

            ' These two lines finish the main block outline from the diamond tip through P1 to the
            ' arm depth.
            Call AddLineBP(P0, P1)

            Call AddLineBP(P1, FArmDepth)

            '        '' Seams
            If udtSetting.SeamAll > 0 Then Call DrawVerticalCenterSeams(CfNeckPt, udtSetting.SeamAll, True, 1)
            If udtSetting.SeamAll > 0 Then Call DrawVerticalCenterSeams(P0, udtSetting.SeamAll, False, 1)

            '        '' Top Diamond 
            gActiveCAD.SetLayer(-1, 101)
            ' The Top Diamond is bounded by the center-front marking from P0 down to the waist and
            ' the two lines through P1.
            gActiveCAD.SetColor(-1, colUCFront)
            Call DrawMarkings(P0, CfWaistPt)
            Call AddLineBP(P0, P1)
            Call AddLineBP(CfWaistPt, P1)

            If udtSetting.SeamAll > 0 Then Call DrawVerticalCenterSeams(P0, udtSetting.SeamAll, True, 1)
            If udtSetting.SeamAll > 0 Then Call DrawVerticalCenterSeams(CfWaistPt, udtSetting.SeamAll, False, 1)

            ' Labels are placed at fixed offsets from a corner of their piece, here 2 left and 2.5
            ' below P0.
            dpP0.X = P0.X - 2
            dpP0.Y = P0.Y - 2.5
            gsPieceName = "Top Diamond"
            Call DrawText(dpP0, 101)

            ' The Bottom Diamond mirrors the top one below the waist, closed by P2LT and P2RT.
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)
            Call DrawMarkings(CfWaistPt, P2LT)
            Call AddLineBP(P2RT, CfWaistPt)
            Call AddLineBP(P2LT, P2RT)

            If udtSetting.SeamAll > 0 Then Call DrawVerticalCenterSeams(P2LT, udtSetting.SeamAll, False, 1)
            If udtSetting.SeamAll > 0 Then Call DrawVerticalCenterSeams(CfWaistPt, udtSetting.SeamAll, True, 1)


            dpP0.X = CfWaistPt.X - 2
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Bottom Diamond"
            Call DrawText(dpP0, 103)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The Middle Front runs from the arm depth down the side seam to the side hip and back
            ' to the waist point, taking in both diamonds' side edges.
            Call AddLineBP(FArmDepth, CfWaistPt)
            Call AddLineBP(FArmDepth, FSideWaist)

            ' WaistFit 2 draws a straight side seam from waist to hip; any other value curves it
            ' through FMidHip.
            Select Case udtStyle.WaistFit
                Case 2
                    Call AddLineBP(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            Call AddLineBP(CfWaistPt, FSideHip)

            ' The grainline runs vertically one unit right of the side waist, from 2 below the
            ' dart point down to Y = -5.
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FUDartPoint.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = -5
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = CfWaistPt.X - 5
            dpP0.Y = CfWaistPt.Y
            gsPieceName = "Middle Front"
            Call DrawText(dpP0, 102)

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' The Lower Front lies below P2LT/P2RT and the side hip, down to the hem; FSideHip,
            ' FSideHem, FMidHip and CfHem are module points this method reads without assigning.
            Call DrawMarkings(P2LT, CfHem)
            Call AddLineBP(P2RT, FSideHip)
            Call AddLineBP(P2LT, P2RT)
            Call AddLineBP(FSideHip, FSideHem)
            Call DrawMarkings(FSideHem, CfHem)

            If udtSetting.SeamAll > 0 Then Call DrawVerticalCenterSeams(P2LT, udtSetting.SeamAll, True, 1)
            If udtSetting.SeamAll > 0 Then Call DrawStraightFrontHemAllowance(False, CfHem, FSideHem)

            ' 2 * 2 puts the label 4 units left of the center-front hem.
            dpP0.X = CfHem.X - 2 * 2
            dpP0.Y = P2LT.Y - 2
            gsPieceName = "Lower Front"
            Call DrawText(dpP0, 108)

            '        ''Get seams for all the markings
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(103, colUSSFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

            dpP0.X = CfNeckPt.X - 3
            dpP0.Y = CfNeckPt.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            ' Each cut piece is shifted by its own offset so the pieces sit apart; layer 100, the
            ' full front block, is not moved.
            dpP0.X = 6
            dpP0.Y = 2
            Call SeparatePieces(101, dpP0)

            dpP0.X = 6
            dpP0.Y = -1
            Call SeparatePieces(103, dpP0)

            dpP0.X = 0
            dpP0.Y = -5
            Call SeparatePieces(102, dpP0)

            dpP0.X = 0
            dpP0.Y = -10
            Call SeparatePieces(108, dpP0)

        Catch ex As Exception
            ' Nothing drawn before the failure is removed here; the error is reported with this
            ' method's name.
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Drafts a front with a curved "flower center" panel and a band of petal-shaped outlines, plus
    ''' a mirrored right front; block on layer 200, flower center on 201, petals on 202.
    ''' </summary>
    Friend Sub FlowerPower1Front()
        Try
            giFBodySide = 0     'front body side

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Call GetCfNeckPoint(CfNeckPt)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Depth is reset from the center-front length, e.g. Cf 15 gives 10, but after the next
            ' two lines Depth always ends as Cb/2 - 0.625; the Cf value only affects CbWaist.
            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth -= CbWaist - 0.375
            SideDartAngle = 0
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FArmDepth.Y = FArmDepth.Y + 1 / 2               '.5

            'call to DrawNecklineFront
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            '        '' center shldrpt on dartpt
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Call CalculateFrontRightSidePoints()

            'Get P0
            Call Locate(FArmDepth, FSideWaist, 3, P0)

            'Get P1
            P1.X = FUDartPoint.X
            P1.Y = 0

            'Get P2
            Select Case udtStyle.HemlineSweep
                ' HemlineSweep 2 ends the arc udtSetting.HipDepth along the waist-to-hem side
                ' line; any other value ends it at the side hip.
                Case 2
                    Call Locate(FSideWaist, FSideHem, udtSetting.HipDepth, P2)
                Case Else
                    P2.X = FSideHip.X
                    P2.Y = FSideHip.Y
            End Select

            'Get Leg length
            LegLength = LENGTHOFARC(P0, P1, P2)

            'Get P1 center
            Call LocatePtArc(P0, P1, P2, 1, P1Center)

            ' Example LegLength 14: P3 is (14 - 2) / 3 = 4 from P0, P4 is at the arc midpoint (7),
            ' and P5 is 14 / 4 = 3.5 back from P2 because the arc is passed reversed.
            Call LocatePtArc(P0, P1, P2, (LegLength - 2) / 3, P3)

            Call LocateMidArc(P0, P1, P2, P4)

            Call LocatePtArc(P2, P1, P0, LegLength / 4, P5)

            'Get Points for P0 Petal
            P0LT.X = CfNeckPt.X - 1
            P0LT.Y = CfNeckPt.Y - 2

            P1LT.X = RFArmDepth.X - 3
            P1LT.Y = RFArmDepth.Y - 3

            P2LT.X = RFSideHip.X - 3


            P2LT.Y = RFSideHip.Y - 1


            ' P3LT takes its Y from the midpoint of P2 and the side hem, then its X is forced to 2
            ' left of the center-front neck.
            Call LocateMid(P2, FSideHem, P3LT)
            P3LT.X = CfNeckPt.X - 2

            ' P3Center, P4Center and P5Center start as midpoints between neighboring outer tips
            ' and are then replaced by the point 3 units from the matching arc point toward them,
            ' so each petal stays 3 units deep.
            Call LocateMid(P0LT, P1LT, P3Center)
            Call LocateMid(P1LT, P2LT, P4Center)
            Call LocateMid(P2LT, P3LT, P5Center)

            ''Draw small arc to make petal look more like a petal
            Call Locate(P3, P3Center, 3, P3Center)
            Call Locate(P4, P4Center, 3, P4Center)
            Call Locate(P5, P5Center, 3, P5Center)

            ' Each petal curve gets two middle points, midway between a center and a tip, then
            ' nudged by fixed amounts so the arcs bulge like petals.
            Call LocateMid(P1Center, P0LT, P0RT)
            Call LocateMid(P3Center, P0LT, P0RB)

            P0RT.X = P0RT.X - 2.0
            P0RB.X = P0RB.X + 1.0

            Call LocateMid(P3Center, P1LT, P1RT)
            Call LocateMid(P4Center, P1LT, P1RB)

            P1RT.Y = P1RT.Y + 1
            P1RB.Y = P1RB.Y - 2.0

            Call LocateMid(P4Center, P2LT, P2RT)
            Call LocateMid(P5Center, P2LT, P2RB)

            P2RT.Y = P2RT.Y + 2
            P2RB.Y = P2RB.Y - 1.0

            Call LocateMid(P5Center, P3LT, P3RT)
            Call LocateMid(P2, P3LT, P3RB)

            P3RT.Y = P3RT.Y + 2
            P3RB.Y = P3RB.Y - 2.0

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            '        '' Draw original blocks
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ''Draw petal patterns
            Call AddLineBP(FArmDepth, P0)
            Call AddLineBP(P2, FSideHem)


            'Draw upper part of petal
            Call AddLineBP(P0, P1Center)
            Call AddArcBP(P1Center, P0RT, P0LT)
            Call AddArcBP(P0LT, P0RB, P3Center)
            Call AddArcBP(P3Center, P1RT, P1LT)

            Call AddArcBP(P4Center, P1RB, P1LT)
            Call AddArcBP(P4Center, P2RT, P2LT)

            Call AddArcBP(P5Center, P2RB, P2LT)
            Call AddArcBP(P5Center, P3RT, P3LT)

            Call AddArcBP(P2, P3RB, P3LT)

            'Draw grainline
            dpP0.X = RFSideWaist.X - 1
            dpP0.Y = 0
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            ''Right Front
            giFBodySide = 1 'front body side
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)

            Call DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            Call AddLineBP(RFArmDepth, RFSideWaist)
            ' The right side seam is straight to the hem when either HemlineSweep or WaistFit is
            ' 2; otherwise it curves through the mid hip before dropping straight to the hem.
            If (udtStyle.HemlineSweep = 2) Or (udtStyle.WaistFit = 2) Then
                Call AddLineBP(RFSideWaist, RFSideHem)
            Else
                Call AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
                Call AddLineBP(RFSideHip, RFSideHem)
            End If

            ' A swept hem (HemlineSweep 2) is marked as an arc from side hem through the
            ' center-front hem to the right side hem; otherwise it is a straight marking.
            Select Case udtStyle.HemlineSweep
                Case 2
                    Call DrawArcMarkings(FSideHem, CfHem, RFSideHem)

                    If udtSetting.SeamAll > 0 Then Call DrawFlaredFrontHemAllowance(True, CfHem, RFSideHem, FSideHem)

                Case Else
                    Call DrawMarkings(FSideHem, RFSideHem)
                    If udtSetting.SeamAll > 0 Then Call DrawStraightFrontHemAllowance(True, RFSideHem, FSideHem)
            End Select

            dpP0.X = 3
            dpP0.Y = FArmDepth.Y + 3
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 200)

            ' The flower center is the area between the P0–P1–P2 arc and the left side seam.
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)
            Call AddArcBP(P0, P1, P2)
            Call AddLineBP(P0, FSideWaist)

            ' The center's side seam is straight unless neither HemlineSweep nor WaistFit is 2, in
            ' which case it curves through FMidHip.
            Select Case udtStyle.HemlineSweep
                Case 2
                    Call AddLineBP(FSideWaist, P2)
                Case Else
                    Select Case udtStyle.WaistFit
                        Case 2
                            Call AddLineBP(FSideWaist, P2)
                        Case Else
                            Call AddArcBP(FSideWaist, FMidHip, FSideHip)
                    End Select
            End Select


            dpP0.X = P0.X + 2
            dpP0.Y = P0.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = P2.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideWaist.X + 1
            dpP0.Y = 0
            gsPieceName = "Front Flower Center"
            Call DrawText(dpP0, 201)


            'Draw petals
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            Call AddArcBP(P1Center, P1, P2)
            Call AddArcBP(P1Center, P0RT, P0LT)
            Call AddArcBP(P0LT, P0RB, P3Center)
            Call AddArcBP(P3Center, P1RT, P1LT)

            Call AddArcBP(P4Center, P1RB, P1LT)
            Call AddArcBP(P4Center, P2RT, P2LT)

            Call AddArcBP(P5Center, P2RB, P2LT)
            Call AddArcBP(P5Center, P3RT, P3LT)

            Call AddArcBP(P2, P3RB, P3LT)


            dpP0.X = -4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Flower Petals"
            Call DrawText(dpP0, 202)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 3
            dpP1.X = dpP0.X
            dpP1.Y = P2LT.Y + 3
            Call DrawGrainline(dpP0, dpP1)

            'Get seams for all the markings
            If udtSetting.SeamAll > 0 Then Call AddSeams(200, colBlock1, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(202, colBlock3, True)


            'Move to sep pieces

            dpP0.X = 30
            dpP0.Y = 0
            Call SeparatePieces(200, dpP0)

            dpP0.X = 8
            dpP0.Y = 0
            Call SeparatePieces(202, dpP0)


        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProc, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the back for the Flower Power style: left back on layer 104, right back on 105 and a
    ''' back flower center labeled on 107.
    ''' </summary>
    Friend Sub FlowerPower1Back()
        Try
            ' giBBodySide 0 selects the left back for the shared drawing helpers.
            giBBodySide = 0     'back body side

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
            Depth = udtMeas.Cf / 3 * 2

            ' Back points are measured from the body width: gdBodyWidth 20 with BHip 10 puts the
            ' side waist at -(20 - 9.25) = -10.75.
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
            BSideWaist.Y = 0

            Call DrawNecklineBack(BackFinLength, 104, colUBack)

            GetLayer(iLayerNum, colLayerColor, 2)

            ' The arm depth may be recomputed here from the front side-seam length and the side
            ' waist, overriding the value set just above.
            Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

            ' The back neck and shoulder points come from the module-wide values rather than being
            ' computed in this method.
            BNeckPt.X = gdpBNeckPt.X
            BNeckPt.Y = gdpBNeckPt.Y
            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y

            Call DrawBackShoulderLine(BNeckPt, ShoulderPt)

            '        '' center shldrpt on dartpt
            Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Call CalculateBackLeftSidePoints()


            ' P0 is 3 units down from the arm depth; P1 lies on the waist line farther out than
            ' the side waist by |FUDartPoint.X| + 1, so side waist -10.75 with FUDartPoint.X -4
            ' gives -15.75.
            Call Locate(BArmDepth, BSideWaist, 3, P0)
            P1.X = BSideWaist.X - Math.Abs(FUDartPoint.X) - 1
            P1.Y = 0

            ' Same end-point rule as the front: HipDepth along the side-to-hem line for
            ' HemlineSweep 2, otherwise the side hip.
            Select Case udtStyle.HemlineSweep
                Case 2
                    Call Locate(BSideWaist, BSideHem, udtSetting.HipDepth, P2)
                Case Else
                    P2.X = BSideHip.X
                    P2.Y = BSideHip.Y
            End Select

            '        ''' Draw Backblock
            Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

            Call AddLineBP(BArmDepth, P0)
            Call AddLineBP(P2, BSideHem)
            Select Case udtStyle.HemlineSweep
                Case 2
                    ' For a swept hem the arc marking uses a point a quarter unit right of the
                    ' center-back hem as its middle point.
                    dpP0.X = CbHem.X + 1 / 4
                    dpP0.Y = CbHem.Y
                    Call DrawArcMarkings(CbHem, dpP0, BSideHem)
                    If udtSetting.SeamAll > 0 Then Call DrawFlaredBackHemAllowance(False, CbHem, BSideHem, CbHem)
                Case Else
                    Call DrawMarkings(BSideHem, CbHem)
                    If udtSetting.SeamAll > 0 Then Call DrawStraightBackHemAllowance(False, BSideHem, CbHem)
            End Select

            Call AddArcBP(P0, P1, P2)

            ''Right Back
            giBBodySide = 1 'back body side            
            Call DrawNecklineBack(BackFinLength, 105, colUSBack)

            Call GetLayer(iLayerNum, colLayerColor, 8)
            Call DrawLeftBackShoulderLine(RNeckPt, RShoulderPt)
            Call DrawBackArmhole(RNeckPt, RShoulderPt, RBArmDepth, RUarmMid, RArmscyeTop, RLArmMid)

            ' The right side seam is straight from arm depth to hem when HemlineSweep or WaistFit
            ' is 2; otherwise it curves through the mid hip.
            Select Case udtStyle.HemlineSweep
                Case 2
                    Call AddLineBP(RBArmDepth, RBSideWaist)
                    Call AddLineBP(RBSideWaist, RBSideHem)
                Case Else
                    Select Case udtStyle.WaistFit
                        Case 2
                            Call AddLineBP(RBArmDepth, RBSideWaist)
                            Call AddLineBP(RBSideWaist, RBSideHem)
                        Case Else
                            Call AddLineBP(RBArmDepth, RBSideWaist)
                            Call AddArcBP(RBSideWaist, RBMidHip, RBSideHip)
                            Call AddLineBP(RBSideHip, RBSideHem)
                    End Select
            End Select
            Select Case udtStyle.HemlineSweep
                Case 2
                    dpP0.X = CbHem.X - 1 / 4
                    dpP0.Y = CbHem.Y
                    Call DrawArcMarkings(CbHem, dpP0, RBSideHem)
                    If udtSetting.SeamAll > 0 Then Call DrawFlaredBackHemAllowance(False, CbHem, CbHem, RBSideHem)
                Case Else
                    Call DrawMarkings(RBSideHem, CbHem)
                    If udtSetting.SeamAll > 0 Then Call DrawStraightBackHemAllowance(False, CbHem, RBSideHem)
            End Select
            ' The back flower center is drawn after GetLayer index 4 and uses the same P0–P1–P2
            ' arc and side-seam rule as the front center.
            Call GetLayer(iLayerNum, colLayerColor, 4)
            Call AddArcBP(P0, P1, P2)
            Call AddLineBP(P0, BSideWaist)
            Select Case udtStyle.HemlineSweep
                Case 2
                    Call AddLineBP(BSideWaist, P2)
                Case Else
                    Select Case udtStyle.WaistFit
                        Case 2
                            Call AddLineBP(BSideWaist, P2)
                        Case Else
                            Call AddArcBP(BSideWaist, BMidHip, BSideHip)
                    End Select
            End Select

            dpP0.X = P0.X - 1
            dpP0.Y = P0.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = P2.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = BSideWaist.X - 3
            dpP0.Y = 0
            gsPieceName = "Back Flower Center"
            Call DrawText(dpP0, 107)

            ' Left and right back labels sit 3 units either side of the body width, 2 above the
            ' armhole depth.
            dpP0.X = -(gdBodyWidth - 3)
            dpP0.Y = Depth + 2
            gsPieceName = "Left Back"
            Call DrawText(dpP0, 104)

            dpP0.X = -(gdBodyWidth + 3)
            dpP0.Y = Depth + 2
            gsPieceName = "Right Back"
            Call DrawText(dpP0, 105)

            If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, True)

            '    '    '' Pick up offset from newly placed back point
            Call GetSeparatePiecesBackOffset(dpP0)
            Call SeparatePieces(104, dpP0)
            gdBackXOffset = dpP0.X
            dpP0.X = dpP0.X - 5
            Call SeparatePieces(105, dpP0)

            ' The center piece keeps the Y offset returned for the left back but uses X -5.
            dpP0.X = -5

            Call SeparatePieces(107, dpP0)

        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProc, ex)
        End Try

    End Sub

#End Region

End Module
