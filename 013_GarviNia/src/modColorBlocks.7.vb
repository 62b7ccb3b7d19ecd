' Drafts two front-bodice patterns into the active CAD drawing, using the shared measurement,
' setting and style records. Both methods run the same setup: fin lengths, bust adjustment, dart
' point, chest, waist and hip widths, centre-front neck point, and an arm depth chosen by the
' front-dart style. Then come the neckline, shoulder and armhole calculations. Helpers exchange
' results through module-level points rather than return values, so call order matters, and
' giFBodySide is switched from 0 to 1 before the second DrawNecklineFront call. LightningFront
' builds three pieces on layers 200, 201 and 202, adds seam allowances and moves them apart;
' TulipLeavesFront draws one front on layer 200 with curved inner shapes.
Partial Module modColorBlocks


    Friend Sub LightningFront()
        Try
            ' DrawNecklineFront is called twice below with identical arguments, and this flag is
            ' the only value that differs between the calls, so it must be 0 for the left side
            ' here.
            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetCfNeckPoint(CfNeckPt)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Depth starts at two thirds of the centre-front measurement; for example, Cf = 15
            ' gives 10.
            Depth = udtMeas.Cf / 3 * 2

            Select Case udtStyle.FDarts
                Case 0
                    ' With no front darts, arm depth is located on the chest-to-hip side line.
                    ' Example: Cf = 15 and Cb = 16 give CbWaist = 10 + 1 - 8 = 3, then Depth = 10
                    ' - (3 - 0.375) = 7.375, which becomes the Y of the chest end dpP0.
                    CbWaist = Depth + 1 - (udtMeas.Cb / 2)
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0
                    dpP0.X = -FChest : dpP0.Y = Depth
                    dpP1.X = -FHip : dpP1.Y = FrontFinLength
                    ' Locate takes the side line from (-FChest, Depth) to (-FHip, FrontFinLength)
                    ' and udtSetting.Armdrop and writes FArmDepth; the extra 0.5 raise applies
                    ' only in this no-dart case.
                    Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y = FArmDepth.Y + 0.5
                Case Else ' everybody else
                    ' Every other dart style gets its side bust dart legs, centre and point from
                    ' CalcSheathSideBustDart, which is also handed FArmDepth; the angle at
                    ' FUDartPoint between the dart legs is later passed to DrawNecklineFront.
                    modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)

                    ' Here arm depth rises by twice the cup adjustment; BustAdj = 0.25 adds 0.5.
                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            End Select
            ' The global copy is taken only after the style-specific adjustment, so anything
            ' reading gdpFArmDepth gets the adjusted value.
            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y

            Call modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            ' After DrawNecklineFront has run, its neck and shoulder points are read from
            ' gdpFNeckPt and gdpFShldPt into the working points given to CalcFrontShoulderPt.
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Only dart styles 4 to 6 run the upper-dart calculation on the shoulder ends and
            ' armscye points.
            Select Case udtStyle.FDarts
                Case 4 To 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select
            ' The R-prefixed right-side points drawn further down are not assigned in this method,
            ' and this call comes after every left-side calculation above.
            Call CalculateFrontRightSidePoints()

            ' The left zigzag starts on the centre-front line at dart-point height, steps 1 in X
            ' and 2 lower in Y, reaches half the hip width at Y = -HipDepth/2, then moves 1 more
            ' in X to side-hip height.
            P0LT.X = CfNeckPt.X : P0LT.Y = FUDartPoint.Y
            P1LT.X = CfNeckPt.X + 1.0 : P1LT.Y = FUDartPoint.Y - 2
            P2LT.X = -FHip / 2 : P2LT.Y = -udtSetting.HipDepth / 2
            P3LT.X = P2LT.X + 1 : P3LT.Y = FSideHip.Y

            ' Each right zigzag vertex is 3 units along X from its left partner, so the strip
            ' between them is 3 wide. Example: FHip = 10 gives P2LT.X = -5, P2RT.X = -2, P3LT.X =
            ' -4 and P3RT.X = -1.
            P0RT.X = CfNeckPt.X + 3.0 : P0RT.Y = FUDartPoint.Y
            P1RT.X = CfNeckPt.X + 4.0 : P1RT.Y = FUDartPoint.Y - 2
            P2RT.X = -(FHip / 2 - 3) : P2RT.Y = -udtSetting.HipDepth / 2
            P3RT.X = P2LT.X + 4 : P3RT.Y = FSideHip.Y

            'Left Front
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)

            ' Everything drawn up to the switch to layer 201 forms the Left Front outline.
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' The anorak silhouette draws a dolman front in place of the separate armhole and side
            ' seam.
            Select Case udtStyle.Silhouette
                Case 2 'anorak
                    Call DrawLeftSideDolmanFront(NeckPt, ShoulderPt, 200, colBlock1)
                Case Else
                    Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
                    Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

                    ' Upper darts are drawn only for styles 1, 2, 4 and 5.
                    Select Case udtStyle.FDarts
                        Case 1, 2, 4, 5
                            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
                    End Select
            End Select

            ' A swept hem or a waist fit of 2 gives a straight side seam from waist to hem;
            ' otherwise an arc runs through the mid-hip point to the hip, then a straight line to
            ' the hem.
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                Call AddLineBP(FSideWaist, FSideHem)
            Else
                Call AddArcBP(FSideWaist, FMidHip, FSideHip)
                Call AddLineBP(FSideHip, FSideHem)
            End If

            ''''''''''''''''''
            'right front
            ''''''''''''''''''
            giFBodySide = 1
            ' With giFBodySide = 1 and layer 200 still active, the right neckline, right shoulder
            ' and the left zigzag are added to the Left Front outline.
            Call modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)

            ' The zigzag joins the right shoulder point to the left side hem, FSideHem.
            Call AddLineBP(RShoulderPt, P0LT)
            Call AddLineBP(P0LT, P1LT)
            Call AddLineBP(P1LT, P2LT)
            Call AddLineBP(P2LT, P3LT)
            Call AddLineBP(P3LT, FSideHem)

            ' The grainline sits 4 left of centre front and runs from 2 below the neck point to Y
            ' = 1.
            dpP0.X = CfNeckPt.X - 4 : dpP0.Y = CfNeckPt.Y - 2
            dpP1.X = dpP0.X : dpP1.Y = 1
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = CfNeckPt.X - 2
            dpP0.Y = CfNeckPt.Y - 3
            ' The text routine reads the piece name from the global gsPieceName, so it is set just
            ' before each label call.
            gsPieceName = "Left Front"
            Call DrawStyleText(dpP0, 200)

            'Right Front
            gActiveCAD.SetLayer(-1, 201)
            ' Layer 201 receives the right armhole, right side seam, hem and right zigzag as the
            ' Right Front piece.
            gActiveCAD.SetColor(-1, colBlock2)

            Select Case udtStyle.Silhouette
                Case 2 'anorak
                    Call DrawRightSideDolmanFront(ShoulderPt, 201, colBlock2)
                Case Else
                    Call DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

                    Select Case udtStyle.FDarts
                        Case 1, 2, 4, 5
                            Call DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
                    End Select

                    Call DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)
            End Select

            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                Call AddLineBP(RFSideWaist, RFSideHem)
            Else
                Call AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
                Call AddLineBP(RFSideHip, RFSideHem)
            End If

            ' The right zigzag also runs from RShoulderPt to FSideHem, so both zigzags share their
            ' end points and enclose a closed strip.
            Call AddLineBP(RShoulderPt, P0RT)
            Call AddLineBP(P0RT, P1RT)
            Call AddLineBP(P1RT, P2RT)
            Call AddLineBP(P2RT, P3RT)
            Call AddLineBP(P3RT, FSideHem)

            ' A sweep of 2 draws a curved hem through CfHem with a flared allowance; any other
            ' value draws a straight hem. Hem allowance is added only when SeamAll > 0.
            Select Case udtStyle.HemlineSweep
                Case 2
                    Call DrawHemlineCurve(FSideHem, CfHem, RFSideHem)
                    If udtSetting.SeamAll > 0 Then Call DrawFlaredFrontHemAllowance(True, CfHem, RFSideHem, FSideHem)
                Case Else
                    Call DrawHemline(FSideHem, RFSideHem)
                    If udtSetting.SeamAll > 0 Then Call DrawStraightFrontHemAllowance(True, RFSideHem, FSideHem)
            End Select

            ' This grainline is 4 left of the right side hem and runs from Y = 0 to 2 beyond the
            ' hem's Y.
            dpP0.X = RFSideHem.X - 4 : dpP0.Y = 0
            dpP1.X = dpP0.X : dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = RFArmDepth.X - 4 : dpP0.Y = RFArmDepth.Y
            gsPieceName = "Right Front"
            Call DrawText(dpP0, 201)

            'Draw Lightning 
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)

            ' Layer 202 redraws both zigzags, so the Lightning Bolt piece has its own closed
            ' outline.
            Call AddLineBP(RShoulderPt, P0LT)
            Call AddLineBP(P0LT, P1LT)
            Call AddLineBP(P1LT, P2LT)
            Call AddLineBP(P2LT, P3LT)
            Call AddLineBP(P3LT, FSideHem)

            Call AddLineBP(RShoulderPt, P0RT)
            Call AddLineBP(P0RT, P1RT)
            Call AddLineBP(P1RT, P2RT)
            Call AddLineBP(P2RT, P3RT)
            Call AddLineBP(P3RT, FSideHem)

            ' The grainline lies 0.5 right of P3LT, from P2LT.Y + 1 to P3LT.Y - 4, inside the
            ' strip.
            dpP0.X = P3LT.X + 0.5 : dpP0.Y = P2LT.Y + 1.0
            dpP1.X = dpP0.X : dpP1.Y = P3LT.Y - 4.0
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = P1LT.X + 0.5 : dpP0.Y = P1LT.Y
            gsPieceName = "Lightning Bolt"
            Call DrawText(dpP0, 202)


            ' Seam allowances are added per layer only after all three outlines are complete.
            If udtSetting.SeamAll > 0 Then Call AddSeams(200, colBlock1, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(202, colBlock3, True)

            dpP0.X = 6 : dpP0.Y = 0
            ' Layer 201 moves by 6 in X. Layer 202 moves by RFSideHem.X plus 25 (anorak) or 18,
            ' plus HemFlare; for example, 12 + 18 + 2 = 32.
            Call SeparatePieces(201, dpP0)
            Select Case udtStyle.Silhouette
                Case 2 'anorak
                    dpP0.X = RFSideHem.X + 25 + udtSetting.HemFlare : dpP0.Y = 0
                Case Else
                    dpP0.X = RFSideHem.X + 18 + udtSetting.HemFlare : dpP0.Y = 0
            End Select
            Call SeparatePieces(202, dpP0)


        Catch ex As Exception
            ' Any exception skips the remaining steps and is passed to GeneralError with this
            ' method's name; it is not rethrown here.
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try
    End Sub

    Friend Sub TulipLeavesFront()
        Try
            ' The setup matches LightningFront's up to the right-side point calculation.
            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetCfNeckPoint(CfNeckPt)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf / 3 * 2

            Select Case udtStyle.FDarts
                Case 0
                    CbWaist = Depth + 1 - (udtMeas.Cb / 2)
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0
                    dpP0.X = -FChest : dpP0.Y = Depth
                    dpP1.X = -FHip : dpP1.Y = FrontFinLength
                    Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y = FArmDepth.Y + 0.5
                Case Else ' everybody else
                    modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)

                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            End Select
            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y

            Call modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Select Case udtStyle.FDarts
                Case 4 To 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            Call CalculateFrontRightSidePoints()

            ' P3Center is reset to the origin because the LocatePtArc call below uses it both as
            ' an input and as the output.
            P3Center.X = 0 : P3Center.Y = 0

            ' The stem is a rectangle 2 wide, centred on CfHem.X, from the hem up to Y =
            ' -HipDepth/2; HipDepth = 8 puts its top at -4.
            P0LB.X = CfHem.X - 1 : P0LB.Y = CfHem.Y
            P0RB.X = CfHem.X + 1 : P0RB.Y = CfHem.Y
            P0LT.X = P0LB.X : P0LT.Y = -udtSetting.HipDepth / 2
            P0RT.X = P0RB.X : P0RT.Y = P0LT.Y

            ' These points lie 5 in from each arm-depth point, 3 and 4 below its Y, and shape the
            ' two stem curves.
            P2LT.X = FArmDepth.X + 5 : P2LT.Y = FArmDepth.Y - 3
            P2LB.X = P2LT.X : P2LB.Y = FArmDepth.Y - 4
            P2RT.X = RFArmDepth.X - 5 : P2RT.Y = RFArmDepth.Y - 3
            P2RB.X = P2RT.X : P2RB.Y = RFArmDepth.Y - 4

            ' LocatePtArc is given one sixth of the right stem arc's length to place P3LT.
            ' P3Center is then placed 4 from P3LT and raised 1.
            LegLength = LENGTHOFARC(P0RT, P2RB, P2RT)
            LocatePtArc(P0RT, P2RB, P2RT, LegLength / 6, P3LT)
            LocatePtArc(P3LT, P3Center, P2LT, 4, P3Center)
            P3Center.Y = P3Center.Y + 1
            P4RT.X = P2RT.X - 1 : P4RT.Y = P2RT.Y - 0.5

            P0Center.X = CfNeckPt.X
            P0Center.Y = P2LT.Y + 2

            ' P1Center and P2Center are placed 3 along their arcs, while P4Center and P5Center sit
            ' 0.25 along and serve as middle points of the closing arcs drawn last.
            LocatePtArc(P2LT, P3Center, P3LT, 3.0, P1Center)
            LocatePtArc(P3Center, P1Center, P2LT, 0.25, P4Center)

            LocatePtArc(P2RT, P4RT, P3Center, 3.0, P2Center)
            LocatePtArc(P3Center, P2Center, P2RT, 0.25, P5Center)

            ' The side shapes reach 0.67 of the hip width; FHip = 9 gives X = ±6.03, and the right
            ' one ends 4 lower in Y.
            P1LT.X = -(FHip * 0.67) : P1LT.Y = FSideHip.Y
            P1RT.X = FHip * 0.67 : P1RT.Y = FSideHip.Y - 4

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Select Case udtStyle.FDarts
                Case 1, 2, 4, 5
                    Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select

            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                Call AddLineBP(FSideWaist, FSideHem)
            Else
                Call AddArcBP(FSideWaist, FMidHip, FSideHip)
                Call AddLineBP(FSideHip, FSideHem)
            End If

            '''''''''''''''''
            ' draw right front
            '''''''''''''''''
            giFBodySide = 1
            ' Every right-side part, like the left, stays on layer 200, so this method produces a
            ' single piece.
            Call modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)

            Call DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            Select Case udtStyle.FDarts
                Case 1, 2, 4, 5
                    Call DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
            End Select
            Call DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)

            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                Call AddLineBP(RFSideWaist, RFSideHem)
            Else
                Call AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
                Call AddLineBP(RFSideHip, RFSideHem)
            End If

            ' A swept hem arcs through CfHem; otherwise a straight line joins the side hems.
            Select Case udtStyle.HemlineSweep
                Case 2
                    Call AddArcBP(FSideHem, CfHem, RFSideHem)
                Case Else
                    Call AddLineBP(FSideHem, RFSideHem)
            End Select

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            Call AddLineBP(P0LT, P0LB)
            Call AddLineBP(P0RT, P0RB)
            Call AddLineBP(P0LT, P0RT)
            Call AddLineBP(P0LB, P0RB)

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            ' The left stem curve rises through P2LB to P2LT and then continues through P3Center
            ' to P3LT.
            Call AddArcBP(P0LT, P2LB, P2LT)
            Call AddArcBP(P2LT, P3Center, P3LT)

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            Call AddArcBP(P0RT, P2RB, P2RT)
            Call AddArcBP(P2RT, P4RT, P3Center)

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            ' Two arcs share both ends, P0LB and P1LT, but bow through points 0.25 to one side and
            ' 0.5 to the other, one unit lower, enclosing a narrow closed shape.
            dpP0.X = P1LT.X - 0.25 : dpP0.Y = P1LT.Y - 1
            Call AddArcBP(P0LB, dpP0, P1LT)
            dpP0.X = P1LT.X + 0.5 : dpP0.Y = P1LT.Y - 1
            Call AddArcBP(P0LB, dpP0, P1LT)

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            ' These mirror the left pair, with the 0.5 and 0.25 offsets swapped.
            dpP0.X = P1RT.X - 0.5 : dpP0.Y = P1RT.Y - 1
            Call AddArcBP(P0RB, dpP0, P1RT)
            dpP0.X = P1RT.X + 0.25 : dpP0.Y = P1RT.Y - 1.0
            Call AddArcBP(P0RB, dpP0, P1RT)

            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            dpP0.X = P1Center.X + 0.25 : dpP0.Y = P1Center.Y + 0.25
            Call AddArcBP(P0Center, dpP0, P1Center)
            dpP0.X = P2Center.X - 0.25 : dpP0.Y = P2Center.Y + 0.25
            Call AddArcBP(P0Center, dpP0, P2Center)

            ' These close the shapes between P2LT or P2RT and P3Center, through the 0.25 points
            ' found earlier.
            Call AddArcBP(P2LT, P4Center, P3Center)
            Call AddArcBP(P2RT, P5Center, P3Center)
            ' The label goes at X = -3, level with the front arm depth.
            dpP0.X = -3 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawText(dpP0, 200)

        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try
    End Sub
End Module
