Partial Module modColorBlocks

    'Declarations

    'Arm Petal Variables

    'Neck Variable

    'Hem and hip variables

    'Shoulder Varaibles

    'Armscye varaibles

    'Side Dart Variables

    'Waist Variables

    'Front Dart Points

    'Block 1 Coordinates

    'Right side points

    Friend Sub FlowerPower2Front()

        Try

            'PART A **************** Draw Left Side: Block 1 Petal with Band  ****************
            '
            'Project red arms path out from just back of side hip, parallel to arms path
            'Project red down from Front fold arms intersection on side seam to red arms path
            'Draw red 3cm bandline through arms intersection and across to front fold
            'Draw blue fold line from point on sidehem, through waist, to red bandline
            'Mark 'angle cuts at 3.5cm 'N' on both bandlines for center front petal
            'Draw blue 2.5cm angle cuts for petals at intersecting red bandline from points at top
            'of red arm dart on side seam.
            'Measure down 4cm on facing front fold from bottom of armhole perpendicular
            'Draw blue vertical line perpendicular through that point to opposite side seam
            'Draw red horizontal line from CF perpendicular to opposite side seam
            'Measure from point of red line on side hem along side seam 1/3 shoulder length
            'Draw red side hem line from that point to 'D' on red horizontal line at side seam
            'Draw red armscye curve from perpendicular (vertical)line to arms intersection
            'Draw red side underarm point from bottom of arm, parallel to arms radius, 4cm long
            'Project up red bandline, perpendicular to side seam
            'Draw red arc bandline from previous up side seam to 'Z' on CF 3cm bandline
            'Measure across red bandline to red side seam for 'L' on side underarm point
            'Measure down from red armscye along side seam 'O' the length from 'L' to 'Z'
            'Measure down 3cm perpendicular from red left side armseam on 'O' point passing through bandline
            'Project down along side seam from red 'O' to its intersection with blue vertical line usually at hip
            'Draw side waist dart for red bandline pointing to blue assuring length of waist dart on blue line to
            '  equal length of bodice side waist to left side armhole bottom as 4cm/2 = 2cm
            'Mark blue rectangle from red bandline to 5cm below waist clear to bodice side hem
            'Measure down coincidentally from waist along side seam to red 5cm hip point
            'Draving side hip, side rise and side hem curve through assigned red points
            '  (PartC) (PartE)
            '
            'PART B **************** Draw Front: Block 2 and 3 Petals with Draw Block 4 and 5 Band with Pricing Points ****************
            '
            'Project down bodice CF neck 2.25cm
            'Draw red 1cm bandline from CF parallel to bandline drawn in part A
            'Measure across red bandline to red opposite side seam and mark a p for point
            '  of Block 3 petal
            'Measure parallel &_1cm from p for refence band measurement
            'Draw red horizontal center line
            'Draw red 1/4cm horizontal dart along center back from neckline red band center
            'Measure down red line 1cm from neckline for 'B' on p & 1cm circle
            '  length from 'B' to neckline to p to 1cm circle & 'B' to 1cm circle back to 'B'
            '  as Block 3 red petal pattern
            'Measure under red center fold 1cm along red line for 'Q' on 'p' 1cm circle
            'Draw center red band recurve from 1cm circle through 'Q' clear to length in
            '  Block 2 at 'B'
            'Draw red petal waist line 1cm below point 'B' toward CF angle
            'Add bottom petal waist seam apr. 3.5cm from center CF up to side seam.
            'Draw red line from red facing side seam petal hip 25cm above bodice side hem
            '  perpendicular to facing petal band center for 'C' of facing side petal
            'Draw red bandline with curve through 'C' using band radius from petal hip rise
            '  as described previously in part A, for the 4 Blocks 2,3,4 & 5
            'Draw red 2.25cm arc hipline from facing CF petal bottom to side hem through red 25cm
            '  above side hem; band petal hip rise point and 5cm below waistline on bodice side
            '  seam as 'D' for CF petal hem line.  Draw actual side hem for 25cm at side seam.
            'Draw red CF hemline with 2cm below 'D' at CF and 1.5cm at side hem as the CF petal
            '  hemline.
            'Draw red line intersecting each horizontal band petal center needed, horizontally across to
            '  the facing side seam of adjacent band petal at facing petal band level for pricing referencce
            '  lines for networkers to assure the rise of band and hem length remains the same in the pricing
            '  process when removing band petal points.
            'Print name of pattern,piece, size, size and facing in center top of red upper band petal or in
            '  same relative position to band petal center at center top of face.

            '****************    Part A     ****************

            'Set Left Side variables
            giFBodySide = 0

            'Get skirt lengths
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            'Get dart variables
            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            'get the CF point
            modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

            'Get front sidewaist
            modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            'Calc depth
            Depth = (udtMeas.Cf / 3) * 2

            'Desired length of waist dart on Block 1
            CbWaist = Depth + 1 - (udtMeas.Cb / 2)
            ' Net effect of these two lines: Depth ends as Cb/2 - 0.625, so the Cf value cancels
            ' out. For example, Cf 15 and Cb 16 give Depth 10, then CbWaist 3, then Depth 10 -
            ' 2.625 = 7.375.
            Depth = Depth - (CbWaist - 0.375)

            'Calculate front side dart angle and set FArmDepth to an initial value
            SideDartAngle = 0
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' FArmDepth is placed udtSetting.Armdrop along the line from (-FChest, Depth) to
            ' (-FHip, FrontFinLength), so it depends on the Depth just adjusted above.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' Shifts the located point by a further 0.5 in Y before any armhole point is computed
            ' from it.
            FArmDepth.Y = FArmDepth.Y + 0.5

            'Draw Neck
            modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            'Calculate points
            modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' Runs after the left shoulder and armhole points are computed and before anything
            ' below reads the R-prefixed points.
            CalculateFrontRightSidePoints()

            '  PART B ***** Draw Block 1 Front Right Side *****

            'Measure down 5cm below center of armscye for P3 (CfHem point)
            'equals 2.5cm below center of both sidehems
            P3Center.X = 0
            P3Center.Y = 0

            '  Draw Block 1 red Petal Center Band

            'Set red band petal center top points
            P0LT.X = CfNeckPt.X - 1.0
            ' The band top sits at half the hip depth on the negative Y side; for example,
            ' HipDepth 8 puts it at Y = -4.
            P0LT.Y = -(udtSetting.HipDepth / 2)
            P0RT.X = CfNeckPt.X + 1.0
            P0RT.Y = P0LT.Y

            'Set red band petal center bottom points
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                Locate(FSideWaist, FSideHem, udtSetting.HipDepth, P0LB)
            Else
                P0LB.X = FSideHip.X
                P0LB.Y = FSideHip.Y
                P0RB.X = P0LB.X
                P0RB.Y = FSideHem.Y + 2
                LocateMid(P0LB, FSideHem, P0RB)
            End If
            ' In the HemlineSweep/WaistFit = 2 branch this is the line that sets P0RB; in the
            ' other branch it recomputes the value set just above.
            LocateMid(P0LB, FSideHem, P0RB)

            'Set red side band horizontal points
            P2LT.X = FArmDepth.X + 4
            P2LT.Y = FArmDepth.Y
            P2LB.X = P2LT.X
            P2LB.Y = FArmDepth.Y - 1
            P2RT.X = RFArmDepth.X - 4
            P2RT.Y = P2LT.Y
            P2RB.X = P2RT.X
            P2RB.Y = P2LB.Y

            'Locate red P3LT petal curve
            LegLength = LENGTHOFARC(P0RT, P2RB, P2RT)
            LocatePtArc(P0RT, P2RB, P2RT, LegLength / 6, P3LT)

            'Set petal center curve points
            LocateMid(P3LT, P2LT, P3Center)
            P3Center.Y = P3Center.Y + 0.125
            LocatePtArc(P3LT, P3Center, P2LT, 4, P3Center)
            P3Center.Y = P3Center.Y + 2
            ' P4RT is set 1 in and 0.25 off from P2RT and serves only as a through-point for the
            ' right waist curve.
            P4RT.X = P2RT.X - 1
            P4RT.Y = P2RT.Y - 0.25
            P0Center.X = CfNeckPt.X
            P0Center.Y = P2LT.Y + 2

            'Locate petal center block waist curve points
            LocatePtArc(P2LT, P3Center, P3LT, 3, P1Center)
            LocatePtArc(P3Center, P1Center, P2LT, 0.25, P4Center)

            LocatePtArc(P2RT, P4RT, P3Center, 3, P2Center)
            LocatePtArc(P3Center, P2Center, P2RT, 0.25, P5Center)

            '  Draw Red Petal Center Band with Hips, Side Rise and Front Fold
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Select Case udtStyle.Silhouette
                Case 2
                    DrawLeftSideDolmanFront(NeckPt, ShoulderPt, 200, colBlock1)

                Case Else
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
                    AddLineBP(FArmDepth, FSideWaist)
            End Select

            'Draw hip and hip rise to fold
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                AddLineBP(FSideWaist, P0LB)
                AddLineBP(P0RB, FSideHem)
            Else
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(P0RB, FSideHem)
            End If

            '  PART D *****  Draw Block 1 Front Left Side *****

            'Set Left Side variables
            giFBodySide = 1

            'Draw Neck
            modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, colBlock1)

            'Draw shoulder line
            DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)

            Select Case udtStyle.Silhouette

                Case 2
                    DrawRightSideDolmanFront(ShoulderPt, 200, colBlock1)

                Case Else
                    'Draw armscye
                    DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

                    'Draw right side waist line to armscye 
                    AddLineBP(RFArmDepth, RFSideWaist)
            End Select

            'Draw hip and hip rise to fold
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                AddLineBP(RFSideWaist, RFSideHem)
            Else
                AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
                AddLineBP(RFSideHip, RFSideHem)
            End If

            '  PART F *****  Draw Block 1 Right Hemline *****
            'Draw flared hemline curve
            If udtStyle.HemlineSweep = 2 Then
                'Draw curved hemline
                DrawHemlineCurve(FSideHem, CfHem, RFSideHem)

                'Draw flared hem allowance
                If udtSetting.SeamAll > 0 Then DrawFlaredFrontHemAllowance(True, CfHem, RFSideHem, FSideHem)

                'Flared Hemline pricing marking is not allowed
            Else
                'Draw straight hemline
                DrawHemline(FSideHem, RFSideHem)

                'Draw straight hem allowance
                If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(True, RFSideHem, FSideHem)

            End If

            'Draw Block Pieces

            '  Draw Block 2
            AddArcBP(P0LT, P2LB, P2LT)
            ' dpP0 and dpP1 are scratch points reused by every step. Each step sets them before
            ' the call that reads them, so no value carries over between steps.
            LocatePtArc(P2LT, P3Center, P3LT, 0.25, dpP0)
            AddArcBP(P2LT, dpP0, P1Center)
            AddArcBP(P0RT, P2RB, P2RT)
            LocatePtArc(P2RT, P4RT, P3Center, 0.25, dpP0)
            AddArcBP(P2RT, dpP0, P2Center)
            ' These through-points are repeated exactly for Block 5. The shared seam keeps one
            ' shape only while both blocks use the same 0.375 and 0.25 offsets.
            dpP0.X = P1Center.X + 0.375
            dpP0.Y = P1Center.Y + 0.25
            AddArcBP(P0Center, dpP0, P1Center)
            dpP0.X = P2Center.X - 0.375
            dpP0.Y = P2Center.Y + 0.25
            AddArcBP(P0Center, dpP0, P2Center)
            ' These two side curves are repeated exactly for Block 6, so the stem piece matches
            ' this outline.
            dpP0.X = P0LT.X
            dpP0.Y = P0LT.Y - 1
            AddArcBP(P0LT, dpP0, P0LB)
            dpP0.X = P0RT.X
            dpP0.Y = P0RT.Y - 1
            AddArcBP(P0RT, dpP0, P0RB)

            'Draw Center Grainline
            dpP0.X = RFSideHip.X - 4
            dpP0.Y = -3
            dpP1.X = dpP0.X
            dpP1.Y = RFSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Print pattern piece text
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y + 5
            gsPieceName = "Front"
            DrawStyleText(dpP0, 200)

            '  Draw Block 3
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)
            AddArcBP(P0LT, P2LB, P2LT)
            AddArcBP(P2LT, P3Center, P3LT)
            AddLineBP(P0LT, P0RT)
            AddLineBP(P3LT, P0RT)

            'Draw Grainline
            dpP0.X = -1
            dpP0.Y = P3Center.Y - 0.5
            dpP1.X = dpP0.X
            dpP1.Y = P3LT.Y
            DrawGrainline(dpP0, dpP1)

            'Print pattern piece text
            dpP0.X = dpP0.X - 2.5
            gsPieceName = "Left Petal"
            DrawText(dpP0, 201)

            '  Draw Block 4
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            AddArcBP(P3LT, P2RB, P2RT)
            AddArcBP(P2RT, P4RT, P3Center)

            ' The through-point is taken 0.25 along the arc from P3LT toward P3Center to give the
            ' inner edge a slight bow.
            LocatePtArc(P3LT, P3Center, P2LT, 0.25, dpP0)
            AddArcBP(P3LT, dpP0, P3Center)

            'Draw Grainline
            dpP0.X = P3LT.X + 0.25
            dpP0.Y = P3Center.Y + 2
            dpP1.X = dpP0.X
            dpP1.Y = P3LT.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Print pattern piece text
            dpP0.X = dpP0.X + 0.5
            gsPieceName = "Right Petal"
            DrawText(dpP0, 202)

            '  Draw Block 5
            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)
            dpP0.X = P1Center.X + 0.375
            dpP0.Y = P1Center.Y + 0.25
            AddArcBP(P0Center, dpP0, P1Center)
            dpP0.X = P2Center.X - 0.375
            dpP0.Y = P2Center.Y + 0.25
            AddArcBP(P0Center, dpP0, P2Center)
            AddArcBP(P1Center, P4Center, P3Center)
            AddArcBP(P2Center, P5Center, P3Center)

            'Draw Grainline
            dpP0.X = CfNeckPt.X
            dpP0.Y = P0Center.Y - 1
            dpP1.X = dpP0.X
            dpP1.Y = P3Center.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Print pattern piece text
            dpP0.X = dpP0.X - 1
            dpP0.Y = dpP0.Y - 2
            gsPieceName = "Center Petal"
            DrawText(dpP0, 203)

            '  Draw Block 6
            gActiveCAD.SetLayer(-1, 204)
            gActiveCAD.SetColor(-1, colBlock5)
            dpP0.X = P0LT.X
            dpP0.Y = P0LT.Y - 1
            AddArcBP(P0LT, dpP0, P0LB)
            dpP0.X = P0RT.X
            dpP0.Y = P0RT.Y - 1
            AddArcBP(P0RT, dpP0, P0RB)
            AddLineBP(P0LT, P0RT)
            AddLineBP(P0LB, P0RB)

            'Draw Grainline
            dpP0.X = P0LB.X + 1
            dpP0.Y = P0LB.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = P0RB.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Print pattern piece text
            dpP0.X = dpP0.X + 2
            dpP0.Y = dpP0.Y - 1
            gsPieceName = "Flower Stem"
            DrawText(dpP0, 204)

            '  Draw all seams on Blocks
            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, True)
            If udtSetting.SeamAll > 0 Then AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then AddSeams(202, colBlock3, True)
            If udtSetting.SeamAll > 0 Then AddSeams(203, colBlock4, True)
            If udtSetting.SeamAll > 0 Then AddSeams(204, colBlock5, True)

            '  Move petals offset for easy viewing
            Select Case udtStyle.Silhouette

                Case 2
                    'Move side dolman pieces offset to the left
                    dpP0.X = 22
                    dpP0.Y = -7
                    SeparatePieces(201, dpP0)

                    dpP0.X = 30
                    dpP0.Y = -7
                    SeparatePieces(202, dpP0)

                    dpP0.X = 25
                    dpP0.Y = -2
                    SeparatePieces(203, dpP0)

                    dpP0.X = 30
                    dpP0.Y = -8
                    SeparatePieces(204, dpP0)

                Case Else
                    'Move petals offset to the left
                    dpP0.X = 22
                    dpP0.Y = 0
                    SeparatePieces(201, dpP0)

                    dpP0.X = 30
                    dpP0.Y = 0
                    SeparatePieces(202, dpP0)

                    dpP0.X = 25
                    dpP0.Y = 5
                    SeparatePieces(203, dpP0)

                    dpP0.X = 30
                    dpP0.Y = -5
                    SeparatePieces(204, dpP0)
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    Friend Sub FlowerPower3Front()

        'Dims
        Dim dAdjust As Double = 2.0    'Adjustment to make band petals smaller

        Try

            'PART A **************** Draw Left Side: Block 1 Petal with Band  ****************
            '
            'Project red arms path out from just back of side hip, parallel to arms path
            'Project red down from Front fold arms intersection on side seam to red arms path
            'Draw red 3cm bandline through arms intersection and across to front fold
            'Draw blue fold line from point on sidehem, through waist, to red bandline
            'Mark 'angle cuts at 3.5cm 'N' on both bandlines for center front petal
            'Draw blue 2.5cm angle cuts for petals at intersecting red bandline from points at top
            'of red arm dart on side seam.
            'Measure down 4cm on facing front fold from bottom of armhole perpendicular
            'Draw blue vertical line perpendicular through that point to opposite side seam
            'Draw red horizontal line from CF perpendicular to opposite side seam
            'Measure from point of red line on side hem along side seam 1/3 shoulder length
            'Draw red side hem line from that point to 'D' on red horizontal line at side seam
            'Draw red armscye curve from perpendicular (vertical)line to arms intersection
            'Draw red side underarm point from bottom of arm, parallel to arms radius, 4cm long
            'Project up red bandline, perpendicular to side seam
            'Draw red arc bandline from previous up side seam to 'Z' on CF 3cm bandline
            'Measure across red bandline to red side seam for 'L' on side underarm point
            'Measure down from red armscye along side seam 'O' the length from 'L' to 'Z'
            'Measure down 3cm perpendicular from red left side armseam on 'O' point passing through bandline
            'Project down along side seam from red 'O' to its intersection with blue vertical line usually at hip
            'Draw side waist dart for red bandline pointing to blue assuring length of waist dart on blue line to
            '  equal length of bodice side waist to left side armhole bottom as 4cm/2 = 2cm
            'Mark blue rectangle from red bandline to 5cm below waist clear to bodice side hem
            'Measure down coincidentally from waist along side seam to red 5cm hip point
            'Draving side hip, side rise and side hem curve through assigned red points
            '  (PartC) (PartE)
            '
            'PART B **************** Draw Front: Block 2 and 3 Petals with Draw Block 4 and 5 Band with Pricing Points ****************
            '
            'Project down bodice CF neck 2.25cm
            'Draw red 1cm bandline from CF parallel to bandline drawn in part A
            'Measure across red bandline to red opposite side seam and mark a p for point
            '  of Block 3 petal
            'Measure parallel &_1cm from p for refence band measurement
            'Draw red horizontal center line
            'Draw red 1/4cm horizontal dart along center back from neckline red band center
            'Measure down red line 1cm from neckline for 'B' on p & 1cm circle
            '  length from 'B' to neckline to p to 1cm circle & 'B' to 1cm circle back to 'B'
            '  as Block 3 red petal pattern
            'Measure under red center fold 1cm along red line for 'Q' on 'p' 1cm circle
            'Draw center red band recurve from 1cm circle through 'Q' clear to length in
            '  Block 2 at 'B'
            'Draw red petal waist line 1cm below point 'B' toward CF angle
            'Add bottom petal waist seam apr. 3.5cm from center CF up to side seam.
            'Draw red line from red facing side seam petal hip 25cm above bodice side hem
            '  perpendicular to facing petal band center for 'C' of facing side petal
            'Draw red bandline with curve through 'C' using band radius from petal hip rise
            '  as described previously in part A, for the 4 Blocks 2,3,4 & 5
            'Draw red 2.25cm arc hipline from facing CF petal bottom to side hem through red 25cm
            '  above side hem; band petal hip rise point and 5cm below waistline on bodice side
            '  seam as 'D' for CF petal hem line.  Draw actual side hem for 25cm at side seam.
            'Draw red CF hemline with 2cm below 'D' at CF and 1.5cm at side hem as the CF petal
            '  hemline.
            'Draw red line intersecting each horizontal band petal center needed, horizontally across to
            '  the facing side seam of adjacent band petal at facing petal band level for pricing referencce
            '  lines for networkers to assure the rise of band and hem length remains the same in the pricing
            '  process when removing band petal points.
            'Print name of pattern,piece, size, size and facing in center top of red upper band petal or in
            '  same relative position to band petal center at center top of face.

            '****************    Part A     ****************

            'Set Left Side variables
            giFBodySide = 0

            'Get skirt lengths
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            'Get dart variables
            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            'Get CF neck point
            modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

            'Get front sidewaist
            modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            'Calculate neck and shoulder points to CF neck
            modNecklineCalculations.CalcNeckline()
            ' These calls run before the globals gdpFNeckPt and gdpFShldPt are copied into NeckPt
            ' and ShoulderPt below.
            modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

            'Calc depth
            Depth = (udtMeas.Cf / 3) * 2

            'Calculate front sidewaist dart angle based on front sidewaist dart style
            Select Case udtStyle.FDarts
                Case 0
                    'Desired length of waist dart on Block 1
                    CbWaist = Depth + 1 - (udtMeas.Cb / 2)
                    ' Same arithmetic as in FlowerPower2Front: Depth ends as Cb/2 - 0.625.
                    Depth = Depth - (CbWaist - 0.375)

                    'Calculate front side dart angle and set FArmDepth to an initial value
                    SideDartAngle = 0
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y = FArmDepth.Y + 0.5

                Case Else
                    'Calculate front side dart angle based on the adjusted FArmDepth location
                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

                    'Set FArmDepth to an initial value
                    FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            End Select

            'Set global variables
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            '*****  Draw Block 1 Front Right Side *****
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)

            'Calculate armhole points for all front silhouettes
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Select Case udtStyle.FDarts
                ' Styles 4, 5 and 6 recompute the shoulder and armscye points here. This happens
                ' before CalculateFrontRightSidePoints runs.
                Case 4, 5, 6
                    'Calculate shoulder and armhole point with upper front darts
                    modDrawBodiceDarts.CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            'Calculate front right side points
            CalculateFrontRightSidePoints()

            '*****  Draw Block 1 Front Band *****

            dBandWidth = 1
            ' The through-point 0.25 from the CF neck shapes the neck arc. P0 is 1 along it and
            ' P0LT is 1.25 along it.
            dpP0.X = CfNeckPt.X - 0.25
            dpP0.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP0, NeckPt, dBandWidth, P0)
            LocatePtArc(CfNeckPt, dpP0, NeckPt, dBandWidth + 0.25, P0LT)

            ' Lines from here until the next layer change belong to the centre front piece on
            ' layer 202.
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            'Draw first petal center front neck curve to CF neckline
            AddArcBP(CfNeckPt, P0, P0LT)

            '     Draw petal rise line to hip
            P0LB.X = P0LT.X
            P0LB.Y = FSideHip.Y
            AddLineBP(P0LT, P0LB)

            '     Draw hipline
            P0RB.X = 0
            ' The hip end of the centre front sits 4 from the side hip level in Y.
            P0RB.Y = FSideHip.Y - 4
            AddLineBP(CfNeckPt, P0RB)

            dpP0.X = P0.X
            dpP0.Y = P0RB.Y + 0.25
            AddArcBP(P0LB, dpP0, P0RB)

            'Print pattern piece text
            dpP0.X = P0LT.X + 0.25
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Center Front"
            DrawText(dpP0, 202)

            '*****  Draw Block 2 Front Petals  *****

            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)

            'Draw petal 1 and 4 center front neck curve to CF neckline
            LocateMid(NeckPt, ShoulderPt, P1LT)
            LegLength = LINELENGTH(NeckPt, P1LT)

            ' P1LB is taken 1.5 along the neck arc and then offset 1.5 turned by -gdRAngle from
            ' the line P1LB-P0.
            LocatePtArc(P0, P0LT, NeckPt, dBandWidth * 1.5, P1LB)
            LinePt(P1LB, P0, dBandWidth * 1.5, -gdRAngle, P1LB)
            ' P2LT is offset 0.25 at a right turn from the shoulder midpoint and is the
            ' through-point of the arc P1LT-P1LB.
            Locate(P1LT, NeckPt, 0.25, P2LT)
            LinePt(P1LT, P2LT, 0.25, -gdRAngle, P2LT)
            P2LB.X = P1LB.X
            P2LB.Y = P0LB.Y + 1
            P3LB.X = CfNeckPt.X
            P3LB.Y = P0RB.Y - (dAdjust - 0.5)

            dpP0.X = P0.X
            dpP0.Y = P0RB.Y + 0.25
            ' Stepping half the arc length from each end gives two points at the arc's middle.
            ' Each is then pushed dAdjust on opposite turns to give P4LT and P4LB.
            LegLength = LENGTHOFARC(P0LB, dpP0, P0RB)
            LocatePtArc(P0LB, dpP0, P0RB, LegLength / 2, dpP0)
            LocatePtArc(P0RB, dpP0, P0LB, LegLength / 2, dpP1)
            LinePt(dpP0, P0LB, dAdjust, gdRAngle, P4LT)
            LinePt(dpP1, P0RB, dAdjust, -gdRAngle, P4LB)

            ' The neck edge of the band bows 0.25 along the arc from NeckPt toward the CF neck
            ' point.
            LocatePtArc(NeckPt, P0LT, CfNeckPt, 0.25, dpP0)
            AddArcBP(P0LT, dpP0, NeckPt)
            AddLineBP(NeckPt, P1LT)
            AddArcBP(P1LT, P2LT, P1LB)
            AddLineBP(P1LB, P2LB)
            AddLineBP(P0RB, P3LB)
            dpP0.X = P2LB.X - 0.25
            dpP0.Y = P2LB.Y + 0.25
            AddArcBP(P2LB, dpP0, P4LT)
            dpP0.X = P4LT.X - 0.25
            dpP0.Y = P4LT.Y
            AddArcBP(P4LT, dpP0, P4LB)

            dpP0.X = P3LB.X
            dpP0.Y = P3LB.Y - 0.25
            AddArcBP(P3LB, dpP0, P4LB)

            ' This repeats the rise line and hip arc already drawn on layer 202, so the band piece
            ' on layer 201 has the same shared edge.
            P0LB.X = P0LT.X
            P0LB.Y = FSideHip.Y
            AddLineBP(P0LT, P0LB)

            dpP0.X = P0.X
            dpP0.Y = P0RB.Y + 0.25
            AddArcBP(P0LB, dpP0, P0RB)

            'Print pattern piece text
            dpP0.X = P1LB.X + 0.25
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Band Front"
            DrawText(dpP0, 201)

            '*****  Draw Block 3 Half Front Silhouette *****
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)

            'Draw bust fold line
            DrawBustPt()

            AddLineBP(P1LT, ShoulderPt)
            Select Case udtStyle.Silhouette

                Case 2
                    'Draw left side dolman pattern
                    DrawLeftSideDolmanFront(NeckPt, ShoulderPt, 200, colBlock1)

                Case Else
                    'Draw front shoulder line and armscye
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

                    'Draw sheath left side Front seam
                    DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

                    ' Upper side bust darts are drawn only for these FDarts values; 6 gets
                    ' upper-dart points above but no darts drawn here.
                    Select Case udtStyle.FDarts
                        Case 1, 2, 4, 5
                            'Draws side bust darts on left Front side
                            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
                    End Select
            End Select

            'Draw sideseam and side fold to center fold at hemline
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                'Draw hemline point
                AddLineBP(FSideWaist, FSideHem)
            Else
                'Draw straight with no hem drop waist
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(FSideHip, FSideHem)
            End If

            'Draw petal sideseams to fold
            AddLineBP(P3LB, CfHem)
            AddArcBP(P1LT, P2LT, P1LB)
            AddLineBP(P1LB, P2LB)
            dpP0.X = P2LB.X - 0.25
            dpP0.Y = P2LB.Y + 0.25
            AddArcBP(P2LB, dpP0, P4LT)
            dpP0.X = P4LT.X - 0.25
            dpP0.Y = P4LT.Y
            AddArcBP(P4LT, dpP0, P4LB)

            dpP0.X = P3LB.X
            dpP0.Y = P3LB.Y - 0.25
            AddArcBP(P3LB, dpP0, P4LB)

            If udtStyle.HemlineSweep = 2 Then
                'Draw hemline centerfront curve
                dpP0.X = CfHem.X - 3
                dpP0.Y = CfHem.Y
                DrawArcMarkings(CfHem, dpP0, FSideHem)

                'Draw flared hem allowance
                If udtSetting.SeamAll > 0 Then DrawFlaredFrontHemAllowance(True, CfHem, CfHem, FSideHem)
            Else
                'Draw front hemline pricing marking
                DrawMarkings(CfHem, FSideHem)

                'Draw hem allowance
                If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(True, CfHem, FSideHem)

            End If

            'Print pattern piece text
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 200)

            '  Draw all seams on Blocks
            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, True)
            If udtSetting.SeamAll > 0 Then AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then AddSeams(202, colBlock3, True)

            'Move petals offset for easy viewing
            dpP0.X = 15
            dpP0.Y = 0
            SeparatePieces(202, dpP0)

            dpP0.X = 10
            dpP0.Y = 0
            SeparatePieces(201, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

End Module
