' Draws a multi-layer back (layers 205-210) and front (layers 200-204) as separate coloured
' blocks, each block on its own CAD layer with its own colour. Each routine first fills shared
' module-level points from the measurement and style getters, derives the dividing lines between
' blocks, then draws every block's outline and label after setting its layer and colour. Seams are
' added to every layer only when SeamAll is positive, and only after all outlines exist. The last
' step shifts blocks apart with SeparatePieces. Most points (P0, P2RT, BSideHip and the rest) are
' shared variables, so the order of the calculation calls matters.
Imports CADEngineCameo.NET

Partial Module modColorBlocks

    ''' <summary>
    ''' Builds six back blocks: left and right bodice, an upper square, left and right skirt, and a
    ''' lower square cut from the right skirt.
    ''' </summary>
    Friend Sub Rectangles1Back()

        Try

            '*************************************************************************************
            ' draw ML Back Layers 205-210
            '*************************************************************************************
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
            Call GetCbNeckPoint(CbNeckPt)

            ' Depth is two thirds of the Cf measurement; for example Cf = 18 gives 12. That is the
            ' starting height of the back arm depth before CalcBackArmDepth refines it.
            Depth = (udtMeas.Cf / 3) * 2
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth

            ' The side waist is placed using the back hip less 0.75. For example, gdBodyWidth 20
            ' and BHip 10 give X = -(20 - 9.25) = -10.75.
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0
            ' The side flag is 0 for this call and 1 before the second DrawNecklineBack call. That
            ' way the same routine serves layer 205 and then layer 206.
            giBBodySide = 0
            gActiveCAD.SetLayer(-1, 205)
            gActiveCAD.SetColor(-1, colBlock6)

            Call DrawNecklineBack(BackFinLength, 205, colBlock6)


            ' The layer and colour are set again after the neckline call, so the lines that follow
            ' go to 205 whatever that call left active.
            gActiveCAD.SetLayer(-1, 205)
            gActiveCAD.SetColor(-1, colBlock6)

            Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
            BNeckPt.X = gdpBNeckPt.X
            BNeckPt.Y = gdpBNeckPt.Y
            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y
            Call DrawBackShoulderLine(BNeckPt, ShoulderPt)

            ' The armhole points and the left side points must exist before LocateMid and FindInt
            ' use BSideHip, BSideHem and RBSideHip.
            Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Call CalculateBackLeftSidePoints()
            Call LocateMid(BSideHip, BSideHem, P2RT)
            ' P0 is where the centre back line (neck to hem) crosses the line from the right side
            ' hip to the mid point of the left side seam. It marks the split between bodice and
            ' skirt at centre back.
            Call FindInt(CbNeckPt, CbHem, RBSideHip, P2RT, P0)
            ' P0LT is located 3 along the line from arm depth toward side waist. With P0RT, P1RT
            ' and BSideHip it forms the corners of the upper back square.
            Call Locate(BArmDepth, BSideWaist, 3, P0LT)

            P0RT.X = P0LT.X - dTopLength
            P0RT.Y = P0LT.Y
            P1RT.X = P0RT.X
            P1RT.Y = BSideHip.Y
            ' The lower square is sized from the right side hip-to-hem length. With LegLength 20,
            ' P3RT sits 5 from the hip Y and P3RB sits 5 from the hem Y. P4 is half the back hip
            ' across in X.
            LegLength = LINELENGTH(RBSideHip, RBSideHem)

            P3RT.X = RBSideHip.X
            P3RT.Y = RBSideHip.Y - LegLength / 4
            P3RB.X = P3RT.X
            P3RB.Y = RBSideHem.Y + LegLength / 4
            P4LT.X = RBSideHip.X + BHip / 2
            P4LT.Y = P3RT.Y
            P4LB.X = P4LT.X
            P4LB.Y = P3RB.Y

            Call AddLineBP(CbNeckPt, P0)
            Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
            Call AddLineBP(BArmDepth, P0LT)
            Call AddLineBP(BSideHip, P2RT)
            Call AddLineBP(P0LT, P0RT)
            Call AddLineBP(P0RT, P1RT)
            Call AddLineBP(BSideHip, P1RT)
            Call AddLineBP(P2RT, P0)

            ' The label is offset 3 in X and Y from the centre back neck. The right back label
            ' below uses -3 in X so the two labels sit on opposite sides of centre back.
            dpP0.X = CbNeckPt.X + 3
            dpP0.Y = CbNeckPt.Y - 3
            gsPieceName = "Left Back"
            Call DrawText(dpP0, 205)

            giBBodySide = 1
            gActiveCAD.SetLayer(-1, 206)
            gActiveCAD.SetColor(-1, colBlock7)

            Call DrawNecklineBack(BackFinLength, 206, colBlock7)


            gActiveCAD.SetLayer(-1, 206)
            gActiveCAD.SetColor(-1, colBlock7)

            Call AddLineBP(CbNeckPt, P0)

            Call DrawLeftBackShoulderLine(RNeckPt, RShoulderPt)
            Call DrawBackArmhole(RNeckPt, RShoulderPt, RBArmDepth, RUarmMid, RArmscyeTop, RLArmMid)

            ' WaistFit 2 draws a straight side seam from arm depth to hip. Any other value goes
            ' through the side waist and curves to the hip via the mid-hip point.
            Select Case udtStyle.WaistFit
                Case 2
                    Call AddLineBP(RBArmDepth, RBSideHip)
                Case Else
                    Call AddLineBP(RBArmDepth, RBSideWaist)
                    Call AddArcBP(RBSideWaist, RBMidHip, RBSideHip)
            End Select

            Call AddLineBP(P0, RBSideHip)

            dpP0.X = CbNeckPt.X - 3
            dpP0.Y = CbNeckPt.Y - 3
            gsPieceName = "Right Back"
            Call DrawText(dpP0, 206)

            ' The upper back square repeats the outline already drawn on 205 so it exists as a
            ' separate block on layer 207.
            gActiveCAD.SetLayer(-1, 207)
            gActiveCAD.SetColor(-1, colBlock8)
            Call AddLineBP(P0LT, P0RT)
            Call AddLineBP(P0RT, P1RT)
            Call AddLineBP(BSideHip, P1RT)
            Select Case udtStyle.WaistFit
                Case 2
                    Call AddLineBP(P0LT, BSideHip)
                Case Else
                    Call AddLineBP(P0LT, BSideWaist)
                    Call AddArcBP(BSideWaist, BMidHip, BSideHip)
            End Select
            dpP0.X = P0RT.X + 1
            dpP0.Y = P0LT.Y - 2
            gsPieceName = "Upper Back Square"
            Call DrawText(dpP0, 207)

            gActiveCAD.SetLayer(-1, 208)
            gActiveCAD.SetColor(-1, colBlock9)
            Call AddLineBP(P0, CbHem)
            Call AddLineBP(P2RT, P0)
            Call AddLineBP(P2RT, BSideHem)

            ' The hem allowance is drawn only when seams are enabled. The same SeamAll test also
            ' controls the AddSeams calls below.
            Call DrawHemline(BSideHem, CbHem)
            If udtSetting.SeamAll > 0 Then
                Call DrawStraightBackHemAllowance(True, BSideHem, CbHem)
            End If

            dpP0.X = CbHem.X + 3
            dpP0.Y = CbHem.Y + 3
            gsPieceName = "Left Skirt Back"
            Call DrawText(dpP0, 208)

            gActiveCAD.SetLayer(-1, 209)
            gActiveCAD.SetColor(-1, colBlock10)
            Call AddLineBP(P0, CbHem)

            Call AddLineBP(RBSideHip, P0)
            Call AddLineBP(RBSideHip, P3RT)
            Call AddLineBP(P3RB, RBSideHem)
            Call AddLineBP(P3RT, P4LT)
            Call AddLineBP(P3RB, P4LB)
            Call AddLineBP(P4LT, P4LB)
            Call DrawHemline(RBSideHem, CbHem)
            If udtSetting.SeamAll > 0 Then
                Call DrawStraightBackHemAllowance(True, CbHem, RBSideHem)
            End If

            dpP0.X = CbHem.X - 4
            dpP0.Y = CbHem.Y + 3
            gsPieceName = "Right Skirt Back"
            Call DrawText(dpP0, 209)

            gActiveCAD.SetLayer(-1, 210)
            gActiveCAD.SetColor(-1, colBlock11)
            Call AddLineBP(P3RT, P4LT)
            Call AddLineBP(P3RB, P4LB)
            Call AddLineBP(P4LT, P4LB)
            Call AddLineBP(P3RT, P3RB)
            dpP0.X = P3RT.X + 1
            dpP0.Y = P3RT.Y - 2
            gsPieceName = "Lower Back Square"
            Call DrawText(dpP0, 210)

            ' Seams are added per layer after all outlines are complete, each with that layer's
            ' own colour.
            If udtSetting.SeamAll > 0 Then AddSeams(205, colBlock6, True)
            If udtSetting.SeamAll > 0 Then AddSeams(206, colBlock7, True)
            If udtSetting.SeamAll > 0 Then AddSeams(207, colBlock8, True)
            If udtSetting.SeamAll > 0 Then AddSeams(208, colBlock9, True)
            If udtSetting.SeamAll > 0 Then AddSeams(209, colBlock10, True)
            If udtSetting.SeamAll > 0 Then AddSeams(210, colBlock11, True)

            '**************************Move*******************************************************
            dpP0.X = -25
            dpP0.Y = 0
            ' Each layer is moved by its own offset. gdBackXOffset is read from dpP0 after the
            ' call, so it keeps whatever value SeparatePieces leaves there.
            Call SeparatePieces(205, dpP0)
            gdBackXOffset = dpP0.X

            dpP0.X = -30
            dpP0.Y = 0
            Call SeparatePieces(206, dpP0)

            dpP0.X = -15
            Call SeparatePieces(207, dpP0)

            dpP0.X = -25
            dpP0.Y = -8
            Call SeparatePieces(208, dpP0)

            dpP0.X = -30
            Call SeparatePieces(209, dpP0)

            dpP0.X = -40
            Call SeparatePieces(210, dpP0)
        Catch ex As Exception
            ' Any exception goes to GeneralError with this routine's name, found by reflection, so
            ' a failure can be traced to back or front.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try


    End Sub ' Rectangles1Back
    ''' <summary>
    ''' Builds five front blocks: left front, right front yoke, middle right front, and lower left
    ''' and right fronts. The dividing lines come from a line dropped from the right shoulder mid
    ''' point.
    ''' </summary>
    Friend Sub Rectangles2Front()
        Try
            '*************************************************************************************
            ' draw ML Front Layers 200-204
            '*************************************************************************************

            giFBodySide = 0
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetCfNeckPoint(CfNeckPt)


            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = (udtMeas.Cf / 3) * 2

            Select Case udtStyle.FDarts
                ' With no front darts, Depth becomes Cb/2 - 0.625. For example, Cb = 16 gives
                ' CbWaist = 12 + 1 - 8 = 5 and Depth = 12 - 4.625 = 7.375. The arm depth is then
                ' located from (-FChest, Depth) toward (-FHip, FrontFinLength) using Armdrop, then
                ' lowered 0.5.
                Case 0
                    CbWaist = Depth + 1 - udtMeas.Cb / 2
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength
                    Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y = FArmDepth.Y + 0.5
                Case Else
                    ' With darts, the side bust dart sets the arm depth, and its angle is passed
                    ' to DrawNecklineFront. The arm depth is then moved by twice the bust
                    ' adjustment.
                    Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            End Select

            ' The arm depth is copied to the global before the neckline is drawn.
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Call CalculateFrontRightSidePoints()
            ' P0 is the mid point of the right shoulder line, and P1 is half the front hip across
            ' from the side hem. The line P0-P1 is the main seam that splits the front into left
            ' and right blocks.
            Call LocateMid(RNeckPt, RShoulderPt, P0)
            P1.X = FSideHem.X + FHip / 2
            P1.Y = FSideHem.Y
            ' P2 is where the P0-P1 line meets the waist line, P3 lies 5 along it toward the
            ' shoulder, and P4 is where the horizontal through P3 meets the right side seam. P3-P4
            ' divides the yoke from the middle block.
            Call FindInt(P0, P1, FSideWaist, RFSideWaist, P2)
            Call Locate(P2, P0, 5, P3)
            dpP0.X = RFArmDepth.X + 10
            dpP0.Y = P3.Y
            Call FindInt(P3, dpP0, RFArmDepth, RFSideWaist, P4)
            ' P5 (seam line at hip) is found before the hemline-sweep branch, so it uses the
            ' original RFSideHip. The branch then moves RFSideHip onto the right side seam at P5's
            ' line.
            Call FindInt(P0, P1, RFSideHip, FSideHip, P5)

            If udtStyle.HemlineSweep = 2 Then
                dpP0.X = RFSideHip.X + 5
                dpP0.Y = RFSideHip.Y
                Call FindInt(RFSideWaist, RFSideHem, P5, dpP0, RFSideHip)
            End If

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            ' The neckline is drawn with the side flag at 1, then the flag goes back to 0 so the
            ' left front lines that follow use the left-side values.
            giFBodySide = 1
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            giFBodySide = 0
            Call AddLineBP(NeckPt, ShoulderPt)
            Call AddLineBP(RNeckPt, P0)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call AddLineBP(FArmDepth, FSideWaist)

            Call AddLineBP(P0, P2)
            Call AddLineBP(FSideWaist, P2)

            dpP0.X = CfNeckPt.X - 2
            dpP0.Y = CfNeckPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FSideWaist.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Left Front"
            Call DrawStyleText(dpP0, 200)

            giFBodySide = 1

            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)
            Call AddLineBP(RShoulderPt, P0)
            Call DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            Call AddLineBP(RFArmDepth, P4)
            Call AddLineBP(P0, P3)
            Call AddLineBP(P3, P4)
            dpP0.X = P0.X + 0.25
            dpP0.Y = CfNeckPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = P3.Y + 1
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = P3.X + 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Right Front"
            Call DrawText(dpP0, 201)

            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            Call AddLineBP(P4, RFSideWaist)
            ' A straight side is used when either HemlineSweep or WaistFit is 2; otherwise the
            ' side curves through the mid-hip point.
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                Call AddLineBP(RFSideWaist, RFSideHip)
            Else
                Call AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
            End If

            Call AddLineBP(P3, P4)
            Call AddLineBP(P3, P5)
            Call AddLineBP(P5, RFSideHip)
            dpP0.X = P3.X + 1
            dpP0.Y = P3.Y - 1
            dpP1.X = dpP0.X
            dpP1.Y = P5.Y + 1
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = P3.X + 1
            dpP0.Y = P3.Y - 3
            gsPieceName = "Middle Right Front"
            Call DrawText(dpP0, 202)

            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                Call AddLineBP(FSideWaist, FSideHem)
            Else
                Call AddArcBP(FSideWaist, FMidHip, FSideHip)
                Call AddLineBP(FSideHip, FSideHem)
            End If
            Call AddLineBP(FSideWaist, P2)
            Call AddLineBP(P1, P2)
            ' DrawMarkings and the hem allowance receive the hem points in opposite order for the
            ' left block (side to P1) and the right block (side to P1 via RFSideHem), matching
            ' each block's side of the seam.
            Call DrawMarkings(FSideHem, P1)

            If udtSetting.SeamAll > 0 Then
                Call DrawStraightFrontHemAllowance(True, P1, FSideHem)
            End If
            dpP0.X = FSideHip.X + 2
            dpP0.Y = FSideWaist.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 6
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideHip.Y
            gsPieceName = "Lower Left Front"
            Call DrawText(dpP0, 203)

            gActiveCAD.SetLayer(-1, 204)
            gActiveCAD.SetColor(-1, colBlock5)
            Call AddLineBP(RFSideHip, RFSideHem)
            Call AddLineBP(P5, RFSideHip)
            Call AddLineBP(P5, P1)
            Call DrawMarkings(RFSideHem, P1)
            If udtSetting.SeamAll > 0 Then
                Call DrawStraightFrontHemAllowance(True, RFSideHem, P1)
            End If
            dpP0.X = RFSideHip.X - 2
            dpP0.Y = P5.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = P5.X + 2
            dpP0.Y = P5.Y - 2
            gsPieceName = "Lower Right Front"
            Call DrawText(dpP0, 204)

            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, True)
            If udtSetting.SeamAll > 0 Then AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then AddSeams(202, colBlock3, True)
            If udtSetting.SeamAll > 0 Then AddSeams(203, colBlock4, True)
            If udtSetting.SeamAll > 0 Then AddSeams(204, colBlock5, True)

            '**************************Move*******************************************************
            dpP0.X = 8
            dpP0.Y = 0
            Call SeparatePieces(201, dpP0)

            dpP0.X = 8
            dpP0.Y = -5
            Call SeparatePieces(202, dpP0)

            dpP0.X = 0
            dpP0.Y = -9
            Call SeparatePieces(203, dpP0)

            dpP0.X = 8
            dpP0.Y = -9
            Call SeparatePieces(204, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub ' Rectangles2Front

End Module
