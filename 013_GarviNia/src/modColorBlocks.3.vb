Partial Module modColorBlocks

#Region "Asymetry"

	''' <summary>
	''' Draws three front pieces: "Center Front" on layer 200, "Left Front" on 201 and "Right Front"
	''' on 202. The style line from the shoulder through P2 to P1 bounds both 200 and 201.
	''' </summary>
	Friend Sub Asymmetry2Front()
        Try

            giFBodySide = 0

            ' Get the finished lengths of the front and back from CalcSkirtLengths module
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            ' Adjust for variable bust cup size.
            BustCupAdjustment(BustAdj)

            ' Get locations for front bust darts.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Get chest size 
            GetChest(FChest, BChest)

            ' Get waist size
            GetWaist(FWaist, BWaist)

            ' Get hip size
            GetHip(FHip, BHip)

            ' Set variables for neckline drawng and update consistency between views
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)
            Call GetCfNeckPoint(CfNeckPt)

            ' Calculate front waist side
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Calculates the front side dart angle
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate the side dart location 
            Select Case udtStyle.FDarts
                ' Worked example with Cf 18 and Cb 16: Depth starts at 12, CbWaist = 12 + 1 - 8 =
                ' 5, and Depth becomes 12 - (5 - 0.375) = 7.375.
                Case 0
                    CbWaist = Depth + 1 - udtMeas.Cb / 2
                    Depth = Depth - (CbWaist - 3 / 8)

                    SideDartAngle = 0
                    ' Chest and hip are negated, so the side line runs on the negative-X side of
                    ' centre front. Arm depth lies Armdrop along it from the chest point and is
                    ' then raised 1/2.
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y = FArmDepth.Y + 1 / 2

                Case Else
                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

                    ' Add Bust Adjustment to arm depth
                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            End Select

            ' Assign variables from global definition
            gdpFArmDepth.X = FArmDepth.X
            ' This is copied after the dart branch, so the global carries the bust or 1/2
            ' adjustment.
            gdpFArmDepth.Y = FArmDepth.Y
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Get a locus point for shoulder on center of neckpt and sldpt if darts = 0
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            'Calculate front armhole
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Calculate dart points on front armhole
            If udtStyle.FDarts > 0 Then
                ' Any positive dart count is overwritten with 4 for the left side here and with 5
                ' for the right side below. After this sub, udtStyle.FDarts holds 5 if it started
                ' above zero.
                udtStyle.FDarts = 4
                CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End If

            ' Calculate the right side points
            CalculateFrontRightSidePoints()

            ' With no darts, the style line starts at mid-shoulder. With darts, it starts at
            ' ShoulderRight from the dart calculation.
            If udtStyle.FDarts = 0 Then
                LocateMid(NeckPt, ShoulderPt, P0)
            Else
                P0.X = ShoulderRight.X
                P0.Y = ShoulderRight.Y
            End If

            '--------------------------------------------------------------------
            P1.X = FSideHem.X + FHip / 4
            P1.Y = FSideHem.Y
            ' P2 sits 1/4 to one side of the upper dart point and P3 sits 1/4 to the other, so
            ' each piece gets its own seam line near the dart.
            P2.X = FUDartPoint.X - 1 / 4
            P2.Y = FUDartPoint.Y

            ' Set layer 200 to draw the left side front
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)

            ' The shared style line is drawn once on layer 200 and again on 201, so each piece is
            ' closed by its own copy.
            AddLineBP(P0, NeckPt)
            If udtStyle.FDarts > 0 Then
                AddLineBP(ShoulderRight, P2)
                AddLineBP(P2, P1)
            Else
                ' Add Arc from P0 to P1
                AddArcBP(P0, P2, P1)
            End If
            ' Move to layer 201 to draw the back portion
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)

            giFBodySide = 0

            If udtStyle.FDarts > 0 Then
                AddLineBP(ShoulderLeft, ShoulderPt)
                AddLineBP(P2, P1)
                AddLineBP(ShoulderLeft, P2)
            Else
                ' Add Arc from P0 to P1
                AddLineBP(P0, ShoulderPt)
                AddArcBP(P0, P2, P1)
            End If

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            ' A value of 2 in either HemlineSweep or WaistFit gives a straight side seam from
            ' waist to hem with no hip curve.
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then ' 2=Flare
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(FSideHip, FSideHem)
            End If

            ' Draw hem lines
            DrawHemline(FSideHem, P1)

            ' Add hem allowances
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(1, P1, FSideHem)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 4
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Left Front"
            DrawText(dpP0, 201)
            ' The second neckline pass uses giFBodySide 1. The neck and shoulder points are
            ' re-read from the globals afterwards, so the right side uses their current values.
            giFBodySide = 1

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            '*****************************************************
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtStyle.FDarts > 0 Then
                udtStyle.FDarts = 5
            End If

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Calculate dart points on front armhole
            If udtStyle.FDarts > 0 Then
                CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End If

            ' Moves FArmDepth along the line from FSideWaist through it, out to gdFSideseamLength,
            ' before the right-side points are derived from it.
            Locate(FSideWaist, FArmDepth, gdFSideseamLength, FArmDepth)

            CalculateFrontRightSidePoints()
            '-------------------------------------------------------------------------------
            ' Calculate dart point 3
            P3.X = RFUDartPoint.X + 1 / 4
            P3.Y = RFUDartPoint.Y

            AddLineBP(RNeckPt, RShoulderPt)
            ' Add armhole
            DrawUpperFrontArmhole(RNeckPt, RShoulderPt, RUarmMid, RArmscyeTop)

            ' Connect armhole to dart point 3
            AddLineBP(RArmscyeTop, P3)

            ' P1–P3 is drawn here and again after switching to layer 202, so both pieces that
            ' share this seam carry it.
            AddLineBP(P1, P3)

            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = P2.Y - 4

            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfNeckPt.X + 1
            dpP0.Y = CfNeckPt.Y - 2
            gsPieceName = "Center Front"
            DrawStyleText(dpP0, 200)

            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)

            ' Draw the Lower portion of the front
            DrawLowerFrontArmhole(RArmscyeBottom, RFArmDepth, RLArmMid)

            ' Draw Right Side
            DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then ' 2=Flare
                AddLineBP(RFSideWaist, RFSideHem)
            Else
                AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
                AddLineBP(RFSideHip, RFSideHem)
            End If

            ' Draw Front Bottom on right side
            AddLineBP(P1, P3)

            ' Draw connection line from RArmscyeBottom to P3
            AddLineBP(RArmscyeBottom, P3)

            ' Draw Hemlines
            DrawHemline(P1, RFSideHem)

            ' Add hem allowances
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(1, RFSideHem, P1)

            dpP0.X = P3.X + 1
            dpP0.Y = P3.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2

            DrawGrainline(dpP0, dpP1)

            dpP0.X = RFArmDepth.X - 4
            dpP0.Y = RFArmDepth.Y

            gsPieceName = "Right Front"
            DrawText(dpP0, 202)

            ' Add seam allowances to each piece.
            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, 1)
            If udtSetting.SeamAll > 0 Then AddSeams(201, colBlock2, 1)
            If udtSetting.SeamAll > 0 Then AddSeams(202, colBlock3, 1)

            ' Separate the right and left fronts.
            dpP0.X = 6 : dpP0.Y = 0 : SeparatePieces(200, dpP0)
            dpP0.X = 15 : dpP0.Y = 0 : SeparatePieces(202, dpP0)

        Catch ex As System.Exception
            Dim strProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Draws one "Front" piece on layer 200 spanning both sides. It sets gdFShLth and
    ''' gdFSideseamLength, which Asymmetry3Back reads, so the front must be drafted first for the
    ''' back to match.
    ''' </summary>
    Friend Sub Asymmetry3Front()
        Try
            giFBodySide = 0

            ' Get the front and back finished lengths
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            ' Adjust for variable bust cup size.
            BustCupAdjustment(BustAdj)

            ' Get locations for front bust darts.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Get chest size 
            GetChest(FChest, BChest)

            ' Get waist size
            GetWaist(FWaist, BWaist)

            ' Get hip size
            GetHip(FHip, BHip)

            ' Set variables for neckline drawng and update consistency between views
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)

            ' Calculate front waist side
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Unlike the dart-aware subs, this always uses the no-dart arm depth, with
            ' SideDartAngle 0.
            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 3 / 8)

            SideDartAngle = 0
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 1 / 2

            ' Assign variables from global definition
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Get a locus point for shoulder on center of neckpt and sldpt if darts = 0
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            'Calculate front armhole
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' NeckPt moves to the middle of the shoulder, halving the shoulder line. For example,
            ' a 5-long shoulder leaves 2.5, which is stored in gdFShLth.
            LocateMid(NeckPt, ShoulderPt, NeckPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            CalculateFrontRightSidePoints()
            'Define new points CfNeckPt,CfHem,P0,&FSideWaist 
            CfNeckPt.X = 0
            ' Worked example: Cf 18 and FNeckDepth 3 put the centre front neck at Y = 14.
            CfNeckPt.Y = udtMeas.Cf - 1 - udtSetting.FNeckDepth
            ' CfHem, P1 and FSideWaist use fixed Y values (-1 and -2) and do not depend on
            ' FrontFinLength. That length only feeds the arm depth above.
            CfHem.X = CfNeckPt.X - 1
            CfHem.Y = -1
            P0.X = RShoulderPt.X - 1 / 4
            P0.Y = RShoulderPt.Y - 1 / 4
            FSideWaist.X = FArmDepth.X - 2
            FSideWaist.Y = -2
            P1.X = CfHem.X - 1
            P1.Y = CfHem.Y

            '200 - Left Shoulder/Sleeve Line
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            ' One arc crosses centre front from the left neck point to the right one, so the
            ' neckline belongs to this single piece.
            AddArcBP(NeckPt, CfNeckPt, RNeckPt)

            DrawBustPt()
            AddLineBP(NeckPt, ShoulderPt)
            AddLineBP(RNeckPt, RShoulderPt)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            AddLineBP(FArmDepth, FSideWaist)
            ' This length is read by Asymmetry3Back to place the back arm depth, keeping the side
            ' seams equal.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The right shoulder runs down to the hem through a control point 1/4 in on both axes
            ' from the shoulder point.
            AddArcBP(RShoulderPt, P0, CfHem)
            AddArcBP(CfHem, P1, FSideWaist)
            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, 1)
            ' Draw Text
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 200)

        Catch ex As System.Exception
            Dim strProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Draws the "Back" on layer 104 to match Asymmetry3Front. There is no Try block here, so an
    ''' exception goes to the caller.
    ''' </summary>
    Friend Sub Asymmetry3Back()
        giBBodySide = 0

        ' Get  location of CB center neck point
        GetCbNeckPoint(CbNeckPt)

        ' Get chest size 
        GetChest(FChest, BChest)

        ' Get waist size
        GetWaist(FWaist, BWaist)

        ' Get hip size
        GetHip(FHip, BHip)

        ' Calculate back waist side
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf / 3 * 2

        ' -2 matches the fixed front side waist Y, so the back hem is level with the front side
        ' seam end.
        BackFinLength = -2
        'back width in Dress2Front matches front
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth


        BSideWaist.X = BArmDepth.X + 2
        BSideWaist.Y = BackFinLength
        ' Drops the centre back neck by 1 before the neck arc and centre back line are drawn.
        CbNeckPt.Y = CbNeckPt.Y - 1
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        ' Get info for the CB Layer
        GetLayer(iLayerNum, colLayerColor, 2)
        ' Get location for armhole depth point
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Draw center back
        DrawCB(CbNeckPt, CbHem)
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CbNeckPt, udtSetting.SeamAll, 1, 1)
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CbHem, udtSetting.SeamAll, 0, 1)

        ' Draw neckline
        Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        AddLineBP(NeckPt, ShoulderPt)

        ' The arc's middle point is 1/2 across from centre back, which keeps the neck curve square
        ' to the centre back line for a short way.
        dpP0.X = CbNeckPt.X + 1 / 2
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, NeckPt)

        ' Picks up Back Armhole coordinates from Armhole-Back(change them so
        ' that they are all negative numbers). Draws Back Armhole and puts these
        ' effects all on a special layer.
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        AddLineBP(BArmDepth, BSideWaist)
        ' Add hemline from zero waist to back hem
        AddLineBP(CbHem, BSideWaist)

        ' Add seam allowances to the pattern peice
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, 1)

        ' Add letter/text symbol
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Separate Pieces for printing
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
    End Sub


#Region "Asymetry 5"

	''' <summary>
	''' Computes and draws the left front side, then recomputes with giFBodySide 1 for the right
	''' side, and joins both with one hem.
	''' </summary>
	Friend Sub Asymmetry5Front()
        Try
            giFBodySide = 0

            ' Get the finished lengths of the front and back from CalcSkirtLengths module
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            ' Adjust for variable bust cup size.
            BustCupAdjustment(BustAdj)

            ' Get locations for front bust darts.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Get chest size 
            GetChest(FChest, BChest)

            ' Get waist size
            GetWaist(FWaist, BWaist)

            ' Get hip size
            GetHip(FHip, BHip)

            Call GetCfNeckPoint(CfNeckPt)

            ' Calculate front waist side
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Calculates the front side dart angle
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate the side dart location 
            Select Case udtStyle.FDarts
                Case 0
                    CbWaist = Depth + 1 - udtMeas.Cb / 2
                    Depth = Depth - (CbWaist - 3 / 8)

                    SideDartAngle = 0
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y = FArmDepth.Y + 1 / 2

                Case Else
                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

                    ' Add Bust Adjustment to arm depth
                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            End Select

            ' Assign variables from global definition
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            ' Draw neckline
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Calculate dart points on front armhole
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            If udtStyle.FDarts > 0 Then
                ' As in Asymmetry2Front, the dart count is forced to 4 for the left pass and to 5
                ' for the right pass. The changed value stays in udtStyle after the sub.
                udtStyle.FDarts = 4
                CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End If

            ' Calculate the right side points
            CalculateFrontRightSidePoints()

            If udtStyle.FDarts = 0 Then
                LocateMid(NeckPt, ShoulderPt, P0)
            Else
                P0.X = ShoulderLeft.X
                P0.Y = ShoulderPt.Y
            End If

            '--------------------------------------------------------------------
            P1.X = FSideHem.X + FHip / 4
            P1.Y = FSideHem.Y

            ' Set layer 200 to draw the left side front
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then ' 2=Flare
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(FSideHip, FSideHem)
            End If

            dpP0.X = CfNeckPt.X - 4
            dpP0.Y = CfNeckPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = 1
            dpP0.X = CfNeckPt.X - 2
            dpP0.Y = CfNeckPt.Y - 3
            gsPieceName = "Left Front"

            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)
            giFBodySide = 1
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            If udtStyle.FDarts > 0 Then
                udtStyle.FDarts = 5
                ' Calculate dart points on front armhole
                CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End If

            CalculateFrontRightSidePoints()
            '-------------------------------------------------------------------------------
            AddLineBP(RNeckPt, RShoulderPt)

            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then ' 2=Flare
                AddLineBP(RFSideWaist, RFSideHem)
            Else
                AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
                AddLineBP(RFSideHip, RFSideHem)
            End If

            ' HemlineSweep 2 draws a curved hem through CfHem with a flared allowance. Any other
            ' value gives a straight hem between the two side hems.
            Select Case udtStyle.HemlineSweep
                Case 2 ' hemline sweep
                    '2 = Curve
                    DrawHemlineCurve(FSideHem, CfHem, RFSideHem)
                    If udtSetting.SeamAll > 0 Then DrawFlaredFrontHemAllowance(1, CfHem, RFSideHem, FSideHem)
                Case Else
                    'Draw a straight hemline
                    DrawHemline(FSideHem, RFSideHem)
                    If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(1, RFSideHem, FSideHem)
            End Select
            dpP0.X = P4LB.X + 2
            dpP0.Y = P4LB.Y - 3
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2  '1 and 5 used hem flare

            dpP0.X = RFArmDepth.X - 4
            dpP0.Y = RFArmDepth.Y
            gsPieceName = "Right Front"
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)

            ' Add seam allowances to each piece.
            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, 1)
            If udtSetting.SeamAll > 0 Then AddSeams(201, colBlock2, 1)
            If udtSetting.SeamAll > 0 Then AddSeams(202, colBlock3, 1)

            dpP0.X = 6 : dpP0.Y = 0
            dpP0.X = RFSideHem.X + 18 + udtSetting.HemFlare : dpP0.Y = 0

        Catch ex As System.Exception
            Dim strProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub


#End Region
#End Region
End Module
