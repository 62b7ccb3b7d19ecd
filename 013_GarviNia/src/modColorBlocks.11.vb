' Builds two front layouts of colour-blocked sections in the CAD drawing. Each procedure first
' computes its points from measurements and style settings. Most of these points live in
' module-level variables shared with the helper routines. It then draws each section on its own
' layer from 200 upward, with its own colour and a label. When udtSetting.SeamAll is above zero it
' adds seams to every section layer, then shifts chosen layers apart with SeparatePieces. The
' calculation calls must run before the drawing calls, because drawing only reads the points they
' fill. Any exception goes to GeneralError with the procedure name.
Imports CADEngineCameo.NET
Partial Module modColorBlocks

    ''' <summary>
    ''' Splits the front into eight sections on layers 200 to 207, coloured colBlock1 to colBlock8,
    ''' with a neckband, a centre square, waist rectangles, side skirts and a hem band.
    ''' </summary>
    Friend Sub Mondrian2FlaredFront()

        Try

            giFBodySide = 0 'front side

            'get fin length for front and back
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            'bust cup size adjustment
            BustCupAdjustment(BustAdj)
            'get dart intake amount
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            'get chest, waist, and hip
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcNeckline()
            'neckline and shoulder points
            CalcNeckShoulderPoints(BustAdj)
            'get cf neck pt
            GetCfNeckPoint(CfNeckPt)
            'get neckband width
            dBandWidth = 1.5 '3 / 2

            ' Evaluated left to right as (Cf / 3) * 2, so a Cf of 15 gives a Depth of 10.
            Depth = udtMeas.Cf / 3 * 2

            'get side bust dart points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            'calulate side dart angle for armhole
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'get cf armdepth point
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            ' The global copy is taken after the BustAdj*2 raise, so any code reading gdpFArmDepth
            ' sees the adjusted point; for example, a BustAdj of 0.25 raises Y by 0.5.
            gdpFArmDepth.x = FArmDepth.X : gdpFArmDepth.y = FArmDepth.Y

            'shoulder and armhole points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' The R-prefixed points used by every later right-hand step are read only after this
            ' call, so it must follow the left armhole and shoulder calculations.
            CalculateFrontRightSidePoints()

            'draw Pc0_L and Pc0_R for neckband
            dpP1.X = CfNeckPt.X - 0.25
            dpP1.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP1, NeckPt, dBandWidth / 2, P0LT)
            dpP1.X = CfNeckPt.X + 0.25
            dpP1.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP1, RNeckPt, dBandWidth / 2, P0RT)
            'locate Pc1(1 = neckband dep) _L and Pc1(2 = neckband dep) _R
            Locate(FArmDepth, SideTop, 1, P1LT)
            Locate(RFArmDepth, RSideTop, 1, P1RT)
            LegLength = LINELENGTH(SideTop, SideBottom)
            'locate DC1 for top of dart
            Locate(FArmDepth, SideTop, 1 + dBandWidth, SideTop)
            Locate(RFArmDepth, RSideTop, 1 + dBandWidth, RSideTop)
            ' Both dart points take the left SideTop.Y, so the left and right dart tops stay
            ' level.
            FUDartPoint.Y = SideTop.Y : RFUDartPoint.Y = SideTop.Y
            'move side bottom down
            SideBottom.Y = SideTop.Y - LegLength
            RSideBottom.Y = SideBottom.Y
            'locate Pc4(Hem - hembandwidth) _L and Pc4(Hem - hembandwidth) _R
            Locate(FSideHem, FSideWaist, dBandWidth * 2, P4LT)
            Locate(RFSideHem, RFSideWaist, dBandWidth * 2, P4RT)
            'locate Pc2(neckband dep, neckband dep + 1/2 hembandwidth) _L and Pc2(neckband dep, neckband dep + 1/2 hembandwidth) _R
            P2LT.X = P0LT.X : P2LT.Y = SideTop.Y : P2LB.X = P2LT.X : P2LB.Y = P4LT.Y
            ' The right rectangle also uses P4LT.Y for its bottom, so both bottoms share one
            ' level.
            P2RT.X = P0RT.X : P2RT.Y = SideTop.Y : P2RB.X = P2RT.X : P2RB.Y = P4LT.Y
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)
            Locate(RFSideWaist, RFSideHem, udtSetting.HipDepth, RFSideHip)

            'draw front left bodice
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.setColor(-1, colBlock1)
            dpP1.X = CfNeckPt.X - 0.25
            dpP1.Y = CfNeckPt.Y
            ' The reference point is rebuilt at radius dBandWidth / 2 + 0.25 = 1.0 and used as the
            ' middle point of the arc from P0LT to NeckPt.
            LocatePtArc(CfNeckPt, dpP1, NeckPt, dBandWidth / 2 + 0.25, dpP1)
            AddArcBP(P0LT, dpP1, NeckPt)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            AddLineBP(FArmDepth, P1LT) : gdFSideseamLength = LINELENGTH(FArmDepth, P1LT)
            dpP0.X = P0LT.X : dpP0.Y = P1LT.Y
            AddLineBP(P0LT, dpP0)
            dpP0.X = P0LT.X : dpP0.Y = P1LT.Y
            AddLineBP(P1LT, dpP0)
            dpP0.X = ArmscyeTop.X + 2 : dpP0.Y = ArmscyeTop.Y
            ' The text calls get only a point and a layer, so the label comes from gsPieceName and
            ' must be set just before each call.
            gsPieceName = "Section 1"
            DrawStyleText(dpP0, 200)

            'draw collar rectangle
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.setColor(-1, colBlock2)
            ' The collar's top edge is an arc through the centre-front neck point between the two
            ' neckband ends.
            AddArcBP(P0LT, CfNeckPt, P0RT)
            dpP0.X = P0LT.X : dpP0.Y = P1LT.Y
            AddLineBP(P0LT, dpP0)
            dpP1.X = P0RT.X : dpP1.Y = P1RT.Y
            AddLineBP(P0RT, dpP1)
            AddLineBP(dpP0, dpP1)
            dpP0.X = P0LT.X + 0.125 : dpP0.Y = RArmscyeTop.Y
            gsPieceName = "Section 2"
            DrawText(dpP0, 201)

            'draw front right bodice
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.setColor(-1, colBlock3)
            dpP1.X = CfNeckPt.X + 0.25
            dpP1.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP1, RNeckPt, dBandWidth / 2 + 0.25, dpP1)
            AddArcBP(P0RT, dpP1, RNeckPt)
            DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)
            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)
            AddLineBP(RFArmDepth, P1RT)
            dpP1.X = P0RT.X : dpP1.Y = P1RT.Y
            AddLineBP(P0RT, dpP1)
            dpP1.X = P0RT.X : dpP1.Y = P1RT.Y
            AddLineBP(P1RT, dpP1)
            dpP0.X = P0RT.X + 2 : dpP0.Y = CfNeckPt.Y - 2
            gsPieceName = "Section 3"
            DrawText(dpP0, 202)

            'draw front square
            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.setColor(-1, colBlock4)
            AddLineBP(P1LT, P1RT)
            AddLineBP(SideTop, RSideTop)
            AddLineBP(P1LT, SideTop) : gdFSideseamLength = gdFSideseamLength + LINELENGTH(SideTop, P1LT)
            AddLineBP(P1RT, RSideTop)
            ' The grainline runs along the centre-front X, set 1/8 inside the top and bottom edges
            ' of the square.
            dpP0.X = CfNeckPt.X : dpP0.Y = P1LT.Y - 1 / 8
            dpP1.X = dpP0.X : dpP1.Y = SideTop.Y + 1 / 8
            DrawGrainline(dpP0, dpP1)
            dpP0.X = CfNeckPt.X - 4 : dpP0.Y = P1LT.Y - 0.5
            gsPieceName = "Section 4"
            DrawText(dpP0, 203)

            'draw left waist rectangle
            gActiveCAD.SetLayer(-1, 204)
            gActiveCAD.setColor(-1, colBlock5)
            ' Section 5 is a closed rectangle made from the four P2 corners. It is never passed to
            ' SeparatePieces, so it keeps its drawn position.
            AddLineBP(P2LT, P2LB)
            AddLineBP(P2RT, P2RB)
            AddLineBP(P2LT, P2RT)
            AddLineBP(P2LB, P2RB)
            dpP0.X = P2LT.X + 0.125 : dpP0.Y = P2LT.Y - 2
            gsPieceName = "Section 5"
            DrawText(dpP0, 204)

            'draw side for left skirt
            gActiveCAD.SetLayer(-1, 205)
            gActiveCAD.setColor(-1, colBlock6)
            AddLineBP(SideBottom, FUDartPoint)
            AddLineBP(FUDartPoint, P2LT)
            AddLineBP(P2LT, P2LB)
            ' With a fitted waist the skirt side runs straight from SideBottom to the hem band.
            ' Otherwise it bends at FSideWaist.
            Select Case udtStyle.WaistFit
            Case eWaistFit.Fit
                AddLineBP(SideBottom, P4LT) : gdFSideseamLength = gdFSideseamLength + LINELENGTH(SideBottom, FSideWaist)
            Case Else
                AddLineBP(SideBottom, FSideWaist) : gdFSideseamLength = gdFSideseamLength + LINELENGTH(SideBottom, FSideWaist)
                AddLineBP(FSideWaist, P4LT)
            End Select

            AddLineBP(P4LT, P2LB)
            dpP0.X = SideBottom.X + 4 : dpP0.Y = SideBottom.Y - 2
            gsPieceName = "Section 6"
            DrawText(dpP0, 205)

            'draw side for right skirt
            gActiveCAD.SetLayer(-1, 206)
            gActiveCAD.setColor(-1, colBlock7)
            AddLineBP(RSideBottom, RFUDartPoint)
            AddLineBP(RFUDartPoint, P2RT)
            AddLineBP(P2RT, P2RB)
            ' The right skirt takes the same branch but adds nothing to gdFSideseamLength.
            Select Case udtStyle.WaistFit
            Case eWaistFit.Fit
                AddLineBP(RSideBottom, P4RT)
            Case Else
                AddLineBP(RSideBottom, RFSideWaist)
                AddLineBP(RFSideWaist, P4RT)
            End Select

            AddLineBP(P4RT, P2RB)
            dpP0.X = RFUDartPoint.X + 1 : dpP0.Y = RSideBottom.Y - 2
            gsPieceName = "Section 7"
            DrawText(dpP0, 206)

            'draw front hem
            gActiveCAD.SetLayer(-1, 207)
            gActiveCAD.setColor(-1, colBlock8)
            AddLineBP(P4LT, P4RT)
            AddLineBP(P4LT, FSideHem)
            AddLineBP(P4RT, RFSideHem)
            DrawHemline(FSideHem, RFSideHem)
            'draw hem allowance if 'HemAllowance' is more than 0
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(True, RFSideHem, FSideHem)

            dpP0.X = CfNeckPt.X : dpP0.Y = P4LT.Y - 1 / 8
            dpP1.X = dpP0.X : dpP1.Y = FSideHem.Y + 1 / 8
            DrawGrainline(dpP0, dpP1)
            dpP0.X = CfNeckPt.X - 4 : dpP0.Y = P4LT.Y - 1
            gsPieceName = "Section 8"
            DrawText(dpP0, 207)

            'get seam allowances if 'udtSetting.SeamAll' is more than 0
            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, True)
            If udtSetting.SeamAll > 0 Then AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then AddSeams(202, colBlock3, True)
            If udtSetting.SeamAll > 0 Then AddSeams(203, colBlock4, True)
            If udtSetting.SeamAll > 0 Then AddSeams(204, colBlock5, True)
            If udtSetting.SeamAll > 0 Then AddSeams(205, colBlock6, True)
            If udtSetting.SeamAll > 0 Then AddSeams(206, colBlock7, True)
            If udtSetting.SeamAll > 0 Then AddSeams(207, colBlock8, True)

            ' dpP0 fields carry over between calls. Layers 200, 201 and 202 move by (-3,6), (0,6)
            ' and (3,6). Layer 203 moves by (0,3), layers 205 and 206 by (-3,0) and (3,0), and
            ' layer 207 by (0,-4).
            dpP0.X = -3 : dpP0.Y = 6
            SeparatePieces(200, dpP0)
            dpP0.X = 0
            SeparatePieces(201, dpP0)
            dpP0.X = 3
            SeparatePieces(202, dpP0)
            dpP0.X = 0 : dpP0.Y = 3
            SeparatePieces(203, dpP0)
            dpP0.X = -3 : dpP0.Y = 0
            SeparatePieces(205, dpP0)
            dpP0.X = 3
            SeparatePieces(206, dpP0)
            dpP0.X = 0 : dpP0.Y = -4
            SeparatePieces(207, dpP0)

        Catch ex As Exception
            ' Reflection supplies the name of the running procedure for the error report.
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ThisMethod, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Builds a five-section layout on layers 200 to 204. Layer 200 holds both bodice halves and
    ''' the side lines. The skirt is split into an upper square, left and right skirt panels and a
    ''' lower square.
    ''' </summary>
    Friend Sub Rectangles1Front()

        Try

            'get fin length for front and back
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            'bust cup size adjustment
            BustCupAdjustment(BustAdj)
            'get dart intake amount
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            'get chest, waist, and hip
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'get Cf neck point
            GetCfNeckPoint(CfNeckPt)
            'side top and side bottom and FSideWaist
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            'calc Depth
            Depth = udtMeas.Cf / 3 * 2

            'get side bust dart points
            Select Case udtStyle.FDarts
            ' Without front darts, Depth is lowered instead of drafting a side dart. For example,
            ' Cf 15 gives Depth 10, and with Cb 16 CbWaist is 10 + 1 - 8 = 3, so Depth becomes 10
            ' - 2.625 = 7.375.
            Case eBodiceDarts.None
                CbWaist = Depth + 1 - udtMeas.Cb / 2
                Depth = Depth - (CbWaist - 3 / 8) : SideDartAngle = 0
                dpP0.X = -FChest : dpP0.Y = Depth
                dpP1.X = -FHip : dpP1.Y = FrontFinLength
                ' FArmDepth is placed udtSetting.Armdrop along the line from (-FChest, Depth) to
                ' (-FHip, FrontFinLength), then raised by 1/2. SideDartAngle stays 0, so later
                ' dart-angle use has no rotation.
                Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                FArmDepth.Y = FArmDepth.Y + 1 / 2
            Case Else
                ' Any dart style takes the sheath side-dart path, with the same bust adjustment as
                ' in Mondrian2FlaredFront.
                CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                'calulate side dart angle for armhole
                SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
                'calculate cf armdepth point
                FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            End Select


            'set gFArmDept points
            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y

            'draw front left bodice
            giFBodySide = 0
            ' The left neckline is drawn before the shoulder and armhole points are calculated,
            ' and it is given layer 200 and colBlock1 directly.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            'shoulder and armhole points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'calculate upper front darts and get armscye top and center armscye points
            Select Case udtStyle.FDarts
            Case eBodiceDarts.Single, eBodiceDarts.Double, eBodiceDarts.Shaped
                CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, _
                FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            CalculateFrontRightSidePoints()

            'locate rectangle points
            'locate p 0
            Locate(FArmDepth, FSideWaist, 3, P0LT)
            P0RT.X = FUDartPoint.X : P0RT.Y = P0LT.Y
            P1RT.X = P0RT.X : P1RT.Y = FSideHip.Y
            ' P2LT is halfway from hip to hem on the left side. P3LT lies a third of the way from
            ' P2LT toward RFSideHip, and P3LB drops straight to the centre-front hem level.
            LocateMid(FSideHip, FSideHem, P2LT)
            LegLength = LINELENGTH(RFSideHip, P2LT)
            Locate(P2LT, RFSideHip, LegLength / 3, P3LT)
            P3LB.X = P3LT.X : P3LB.Y = CfHem.Y

            'locate right skirt
            LegLength = LINELENGTH(RFSideHip, RFSideHem)
            ' The right column is inset a quarter of the hip-to-hem length from each end; with a
            ' vertical side from Y 0 to Y -24, P3RT.Y is -6 and P3RB.Y is -18.
            P3RT.X = RFSideHip.X : P3RT.Y = RFSideHip.Y - LegLength / 4
            P3RB.X = P3RT.X : P3RB.Y = RFSideHem.Y + LegLength / 4

            'locate left bottom square
            P4LT.X = RFSideHip.X - FHip / 2 : P4LT.Y = P3RT.Y
            P4LB.X = P4LT.X : P4LB.Y = P3RB.Y


            'draw front left bodice
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.setColor(-1, colBlock1)
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            Select Case udtStyle.FDarts
            Case eBodiceDarts.Side, eBodiceDarts.French, eBodiceDarts.Single, eBodiceDarts.Double
                DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, _
                ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select

            'draw front right bodice
            giFBodySide = 1
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)
            DrawBustPt()
            DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)
            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)


            Select Case udtStyle.FDarts
            Case eBodiceDarts.Side, eBodiceDarts.French, eBodiceDarts.Single, eBodiceDarts.Double
                DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, _
                RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
            End Select


            'draw side fronts
            AddLineBP(FArmDepth, P0LT)
            AddLineBP(FSideHip, P2LT)

            ' A fitted waist gives a straight right side from arm depth to hip. Otherwise the side
            ' is a line to the waist and then an arc through RFMidHip.
            Select Case udtStyle.WaistFit
            Case eWaistFit.Fit 'fit
                AddLineBP(RFArmDepth, RFSideHip)
            Case Else
                AddLineBP(RFArmDepth, RFSideWaist)
                AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
            End Select

            'draw front square
            AddLineBP(P0LT, P0RT)
            AddLineBP(P0RT, P1RT)
            AddLineBP(FSideHip, P1RT)
            AddLineBP(P2LT, RFSideHip)
            ' The style label is placed at a fixed X of 3, level with the arm depth.
            dpP0.X = 3 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front" : DrawStyleText(dpP0, 200)

            '************************
            'draw left skirt pieces
            '************************
            'draw top square
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.setColor(-1, colBlock2)
            ' dTopLength keeps the upper square's top width for use elsewhere.
            AddLineBP(P0LT, P0RT) : dTopLength = LINELENGTH(P0LT, P0RT)
            AddLineBP(P0RT, P1RT)
            AddLineBP(FSideHip, P1RT)
            Select Case udtStyle.WaistFit
            Case eWaistFit.Fit
                AddLineBP(P0LT, FSideHip)
            Case Else
                AddLineBP(P0LT, FSideWaist)
                AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            dpP0.X = P0LT.X + 2 : dpP0.Y = P0LT.Y - 3
            gsPieceName = "Upper Front Square" : DrawText(dpP0, 201)

            'draw left skirt cf piece
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.setColor(-1, colBlock3)
            AddLineBP(P3LT, P2LT)
            AddLineBP(P3LT, P3LB)
            AddLineBP(P2LT, FSideHem)
            DrawHemline(FSideHem, P3LB)

            'draw hem allowance if 'HemAllowance' is more than 0
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(True, P3LB, FSideHem)

            dpP0.X = P3LT.X - 3 : dpP0.Y = CfHem.Y + 3
            gsPieceName = "Left Skirt Front" : DrawText(dpP0, 202)

            'draw front right panel
            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.setColor(-1, colBlock4)
            ' The right panel outline takes in the P3–P4 rectangle edges, so those edges are drawn
            ' on layer 203 and again on layer 204.
            AddLineBP(RFSideHip, P3LT)
            AddLineBP(P3LT, P3LB)
            AddLineBP(RFSideHip, P3RT)
            AddLineBP(P3RB, RFSideHem)

            DrawHemline(P3LB, RFSideHem)
            'draw hem allowance if 'HemAllowance' is more than 0
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(True, RFSideHem, P3LB)
            AddLineBP(P3RT, P4LT)
            AddLineBP(P3RB, P4LB)
            AddLineBP(P4LT, P4LB)
            dpP0.X = CfHem.X + 3 : dpP0.Y = CfHem.Y + 3
            gsPieceName = "Right Skirt Front" : DrawText(dpP0, 203)

            'draw front bottom square
            gActiveCAD.SetLayer(-1, 204)
            gActiveCAD.setColor(-1, colBlock5)
            AddLineBP(P3RT, P4LT)
            AddLineBP(P3RB, P4LB)
            AddLineBP(P4LT, P4LB)
            AddLineBP(P3RT, P3RB)
            dpP0.X = P4LT.X + 1 : dpP0.Y = P4LT.Y - 2
            gsPieceName = "Lower Front Square" : DrawText(dpP0, 204)

            'get seam allowances if 'udtSetting.SeamAll' is more than 0
            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, True)
            If udtSetting.SeamAll > 0 Then AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then AddSeams(202, colBlock3, True)
            If udtSetting.SeamAll > 0 Then AddSeams(203, colBlock4, True)
            If udtSetting.SeamAll > 0 Then AddSeams(204, colBlock5, True)

            ' Only the skirt layers move: the upper square by (-10,0), and the three lower
            ' sections by (0,-8), (6,-8) and (15,-8).
            dpP0.X = -10 : dpP0.Y = 0
            SeparatePieces(201, dpP0)
            dpP0.X = 0 : dpP0.Y = -8
            SeparatePieces(202, dpP0)
            dpP0.X = 6 : dpP0.Y = -8
            SeparatePieces(203, dpP0)
            dpP0.X = 15 : dpP0.Y = -8
            SeparatePieces(204, dpP0)

        Catch ex As Exception
            ' The procedure name is found by reflection for the error report.
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ThisMethod, ex)
        End Try

    End Sub


End Module
