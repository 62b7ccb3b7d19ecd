Option Strict Off
Option Explicit On

Partial Module modColorBlocks

    ''' <summary>
    ''' Drafts the asymmetric front: Left Front on layer 200, Right Front on 201, and the Lower
    ''' Left, Lower Center and Lower Right Front panels on 202 to 204.
    ''' </summary>
    Friend Sub Asymmetry1Front()
        Try
            giFBodySide = 0 'specify left (1) or right (0) body side
            'calculate bodice side fin lengths
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint) 'get the bust point, side dart bust point, and side seam dart point coordinates
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist) 'get the full waist and back waist measurements
            Call GetHip(FHip, BHip) 'get the high hip measurements
            Call CalcNeckline() 'calculate the neckline
            Call CalcNeckShoulderPoints(BustAdj) 'get front and back neck points and shoulder points
            Call GetCfNeckPoint(CfNeckPt) 'get the front neck point
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist) 'calculate the side waist position
            ' Two thirds of the centre front length, so Cf 15 gives 10.
            Depth = udtMeas.Cf / 3 * 2 'calculate armhole depth
            Select Case udtStyle.FDarts 'determine if bust dart used, if yes calc waist dart and arm depth else calc waist dart and arm depth
                Case 0
                    'calculate waist dart size and adjust the arm depth
                    CbWaist = Depth + 1 - udtMeas.Cb / 2
                    ' Together with the line above this reduces to Depth = Cb / 2 - 0.625, so
                    ' without a bust dart the depth no longer depends on Cf. Example: Cf 15 and Cb
                    ' 16 give CbWaist 3 and Depth 7.375.
                    Depth = Depth - (CbWaist - 0.375) 'remove the amt taken from left to right back body
                    SideDartAngle = 0 'set bust dart side dart to 0 when no dart is used

                    'calculate and locate the arm depth when the dart is not used
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    ' Only the no-dart branch adds this fixed 0.5. The dart branch instead adds
                    ' twice BustAdj after the side dart is calculated, so BustAdj 0.5 adds 1.
                    FArmDepth.Y = FArmDepth.Y + 0.5

                Case Else 'front side bust dart
                    'calculate the sheath or skirt side bust dart 
                    Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2 'fixes gap for extreme cup sizes. Asymmetry 1 Front

            End Select
            'assign the calculated front armhole depth to a global point used for CAD
            gdpFArmDepth.X = FArmDepth.X
            ' Copied after the Select so the global carries whichever depth adjustment applied.
            gdpFArmDepth.Y = FArmDepth.Y

            'assign the calculated front neck and shoulder points to a new point for calculating the armhole
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt) 'get position of the shoulder point
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom) 'calculate the front armhole
            Select Case udtStyle.FDarts ' calculate front shoulder darts if they are drawn
                Case 4, 5, 6 'single front shoulder dart, two equal front shoulder darts, two front shoulder darts with a slash marking
                    Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select
            'calculate a reversed left and right sides of the bodice to figure out the required angle for shifting the side seam
            Call CalculateFrontRightSidePoints()

            'locate center front point
            Call LocateMid(NeckPt, ShoulderPt, P0)
            'locate the bust point
            P0LT.X = FUDartPoint.X
            ' Half the hip depth below Y 0, at the bust point's X. HipDepth 8 gives Y -4.
            P0LT.Y = -udtSetting.HipDepth / 2

            Select Case udtStyle.HemlineSweep 'locate the hem side points based on style
                Case 2
                    Call Locate(FSideWaist, FSideHem, udtSetting.HipDepth, P0LB)
                    Call Locate(RFSideWaist, RFSideHem, udtSetting.HipDepth, P0RB)
                Case Else
                    P0LB.X = FSideHip.X
                    P0LB.Y = FSideHip.Y
                    P0RB.X = RFSideHip.X
                    P0RB.Y = RFSideHip.Y
            End Select

            'shift the P0LT and P01LT points to form an asymmetry between right and left of the bodice
            Call LocatePtArc(P0LT, FUDartPoint, P0, 4, P0RT)
            Call LocatePtArc(P0LT, FUDartPoint, P0, -4, P1LT)

            ' The left centre hem sits 5 below the side hem and the right one 3 below, so the two
            ' hem ends differ. FHip 18 puts FCenterHem.X at -6. This method assigns neither
            ' FSideHem nor the R-prefixed points; they hold whatever earlier calls left in the
            ' module fields.
            FCenterHem.X = -(FHip / 3)
            FCenterHem.Y = FSideHem.Y - 5
            RFCenterHem.X = RNeckPt.X
            RFCenterHem.Y = RFSideHem.Y - 3

            ' Must follow the FCenterHem assignment, since the midpoint reads it.
            Call LocateMid(FCenterHem, FSideHem, P2LB) 'locate the points on the right bodice lower section center front
            ' Every Add call draws on the current layer and colour, so each piece's set-up must
            ' come before its lines. Layer numbers 200 to 204 recur in AddSeams and
            ' SeparatePieces, and all uses must change together.
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            Call DrawBustPt() 'draw the French Dart point

            'draw the left bodice
            Call AddLineBP(ShoulderPt, P0) 'draw a line from the shoulder point to the center front             

            'calculate the armhole with or without a shoulder dart 
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist) 'locate the front side seam depth point and draw the side dart if requested/available

            'draw the dart when draw document option is on
            Select Case udtStyle.FDarts
                Case 1, 2, 4, 5
                    Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select

            Call AddArcBP(P0, FUDartPoint, P0LT) 'draw a bust arc from P0 through the bust point (FUDartPoint) to the bodice side (P0LT)
            Call AddLineBP(P0LT, P0LB) 'draw a line from the pt P0LT to P0LB which is the hem or waist

            ' Either flare setting gives a straight side from the waist to P0LB. Otherwise the
            ' side curves through FMidHip to FSideHip.
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then 'flare
                Call AddLineBP(FSideWaist, P0LB)
            Else
                'Line and arc waist to hem.
                Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End If

            'draw the grainline and piece label
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = dpP0.X
            dpP1.Y = -3
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Left Front"
            Call DrawText(dpP0, 200)


            'draw the right bodice
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 201, colBlock2) 'draw the front neckline excluding bust dart

            ' The first DrawNecklineFront call ran with side 0. This flag is the only thing that
            ' differs between the two otherwise identical calls.
            giFBodySide = 1 'specify left (1) or right (0) body side
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 201, colBlock2) 'draw the right neck edge 

            ' Layer and colour are set again after the neckline calls, which receive them as
            ' arguments. The lines below rely on layer 201 being current.
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)

            Call AddLineBP(P0, NeckPt) 'draw a line from the center front to the neck point on the right bodice
            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft) 'draw the front shoulder line
            'draw the armhole
            Call DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)
            Call DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist) 'locate the right front side seam depth point and draw the side dart if requested/available

            Select Case udtStyle.FDarts
                Case 1, 2, 4, 5 'front shoulder dart styles
                    Call DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
            End Select

            Call AddArcBP(P0, FUDartPoint, P0RT) ' draw the arc to the bust point
            Call AddLineBP(P0RT, P0RB) 'draw a line to the hem or waist
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then 'flare
                Call AddLineBP(RFSideWaist, P0RB)
            Else
                'Line and arc waist to hem.
                Call AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
            End If

            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y - 3
            dpP1.X = dpP0.X
            dpP1.Y = 0

            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = RFArmDepth.X - 5
            dpP0.Y = RFArmDepth.Y
            gsPieceName = "Right Front" 'write piece name text
            Call DrawStyleText(dpP0, 201)

            'draw the lower section of the bodice
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            ' dpP0 is reused as scratch here. The arc below reads it at once, and the grainline
            ' step then overwrites it.
            Call LocatePtArc(P1LT, P0LT, P0RT, 0.25, dpP0) 'locate point to draw a curve below the bust
            Call AddArcBP(P1LT, dpP0, P0LT) 'draw a small curve for better direction when color blocking.
            Call AddLineBP(P1LT, P2LB) 'draw the lower center front line
            Call AddLineBP(P0LT, P0LB) 'draw a line from P0LT to P0LB
            Call AddLineBP(P0LB, FSideHem) 'draw a line from P0LB to the bottom side seam 
            Call AddLineBP(FSideHem, P2LB) 'draw the bottom side seam line 
            dpP0.X = P0LB.X + 2
            dpP0.Y = P0LB.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 1
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = P0LB.X + 1
            dpP0.Y = P0LB.Y
            gsPieceName = "Lower Left Front" 'write piece name text
            Call DrawText(dpP0, 202)

            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)
            ' Edges shared with neighbouring panels are drawn again on this layer, because each
            ' layer is seamed and moved on its own.
            Call AddLineBP(P1LT, P2LB) 'draw a line from the P1LT to P2LB
            Call AddLineBP(P0RT, P0RB) 'draw a line from the P0RT to P0RP
            Call AddArcBP(P0RT, P0LT, P1LT) 'add the arc and create the bust point
            Call AddLineBP(P2LB, FCenterHem) 'draw a line from P2LB to the center hem
            Call AddLineBP(FCenterHem, P0RB)  'draw a line from front center hem to P0RB
            dpP0.X = P1LT.X + 2
            dpP0.Y = P0RT.Y - 3
            dpP1.X = dpP0.X
            dpP1.Y = P2LB.Y + 1
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = P1LT.X + 4
            dpP0.Y = P1LT.Y - 2
            gsPieceName = "Lower Center Front" 'write piece name text
            Call DrawText(dpP0, 203)

            gActiveCAD.SetLayer(-1, 204)
            gActiveCAD.SetColor(-1, colBlock5)
            Call AddArcBP(P0RT, P0LT, P1LT) 'draw the ars to create the bust curve
            Call AddLineBP(P0RT, P0RB) ' draw a line from P0RT to P0RP
            Call AddLineBP(RFCenterHem, RFSideHem) 'draw the bottom side seam
            Call AddLineBP(RFCenterHem, P1LT) ' draw the lower center front line 
            Call AddLineBP(P0RB, RFSideHem) ' draw a line from P0RP to the bottom side seam 
            dpP0.X = P0RB.X - 4
            dpP0.Y = P0RB.Y
            dpP1.X = dpP0.X
            dpP1.Y = RFCenterHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = P1LT.X + 4
            dpP0.Y = P1LT.Y - 2
            gsPieceName = "Lower Right Front" 'write piece name text
            Call DrawText(dpP0, 204)

            'create seam allowance
            If udtSetting.SeamAll > 0 Then Call AddSeams(200, colBlock1, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(202, colBlock3, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(203, colBlock4, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(204, colBlock5, True)
            'separate the pieces
            dpP0.X = 6
            dpP0.Y = 0
            Call SeparatePieces(201, dpP0)
            dpP0.X = 0
            dpP0.Y = -6
            Call SeparatePieces(202, dpP0)
            dpP0.X = 6
            dpP0.Y = -6
            Call SeparatePieces(203, dpP0)
            dpP0.X = 25
            dpP0.Y = -6
            Call SeparatePieces(204, dpP0)

        Catch ex As Exception
            ' An exception stops all later steps, and what was drawn before it is not undone here.
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the asymmetric back on layers 205 to 208: upper left, upper right, lower left and
    ''' lower right.
    ''' </summary>
    Friend Sub Asymmetry1Back()
        Try
            giBBodySide = 0 'specify left (1) or right (0) body side
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength) 'calculate the fin lengths
            Call GetChest(FChest, BChest) 'get the half chest width with ease
            Call GetWaist(FWaist, BWaist) 'get full waist width, front and back. Cal function halves the value
            Call GetHip(FHip, BHip) 'get full hip width, front and back. Cal function halves the value
            Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist) 'calculate the back side waist
            Call GetCbNeckPoint(CbNeckPt) 'calculate the back neck points
            Depth = udtMeas.Cf / 3 * 2 'calculate armhole depth

            'locate the back armhole depth point
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth 'depth of the armhole

            ' Overwrites BSideWaist right after it was passed to GetBackSideWaist, so these values
            ' are what CalcBackArmDepth and the drawing receive. With gdBodyWidth 20 and BHip 10,
            ' X is -10.75.
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0

            Call DrawNecklineBack(BackFinLength, 205, colBlock6) 'draw the left back neckline

            gActiveCAD.SetLayer(-1, 205)
            gActiveCAD.SetColor(-1, colBlock6)
            ' Reads the global gdFSideseamLength, which neither method here assigns, so it must
            ' hold a current value before the back is drafted.
            Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth) ' extend the back waist line out 
            'assign the calculated back neck and shoulder points to a new point for calculating the armhole
            BNeckPt.X = gdpBNeckPt.X
            BNeckPt.Y = gdpBNeckPt.Y
            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y
            Call DrawBackShoulderLine(BNeckPt, ShoulderPt) 'draw the back shoulder line

            Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'calculate a reversed left and right sides of the bodice to figure out the required angle for shifting the side seam
            Call CalculateBackLeftSidePoints()

            'draw the left bodice back neckline
            P0LT.X = CbNeckPt.X
            ' On the centre back the left panel meets its lower piece at the waist (Y 0) and the
            ' right panel at half the hip depth. HipDepth 8 gives -4, and this height difference
            ' is the back asymmetry.
            P0LT.Y = 0
            P0RT.X = CbNeckPt.X
            P0RT.Y = -udtSetting.HipDepth / 2

            Select Case udtStyle.HemlineSweep 'locate the hem side points based on style
                Case 2
                    Call Locate(BSideWaist, BSideHem, udtSetting.HipDepth, P0LB)
                    Call Locate(RBSideWaist, RBSideHem, udtSetting.HipDepth, P0RB)
                Case Else
                    P0LB.X = BSideHip.X
                    P0LB.Y = BSideHip.Y
                    P0RB.X = RBSideHip.X
                    P0RB.Y = RBSideHip.Y
            End Select
            Call AddLineBP(CbNeckPt, P0LT) ' draw the center back marking line

            Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
            Call AddLineBP(P0LT, P0LB)

            Select Case udtStyle.HemlineSweep
                Case 2 'flare

                    If udtStyle.WaistFit = 2 Then 'flare
                        Call AddLineBP(BArmDepth, P0LB)
                    Else
                        Call AddLineBP(BArmDepth, BSideWaist)
                        Call AddLineBP(BSideWaist, P0LB)
                        Call DrawDiamondMarking(BSideWaist)
                    End If

                Case Else

                    If udtStyle.WaistFit = 2 Then 'flare
                        Call AddLineBP(BArmDepth, P0LB)
                        Call DrawDiamondMarking(BSideWaist)
                    Else
                        Call AddLineBP(BArmDepth, BSideWaist)
                        Call AddArcBP(BSideWaist, BMidHip, P0LB)
                        Call DrawDiamondMarking(BSideWaist)
                    End If
            End Select

            dpP0.X = CbNeckPt.X + 2
            dpP0.Y = CbNeckPt.Y - 3
            gsPieceName = "Upper Left Back"
            Call DrawText(dpP0, 205)

            gActiveCAD.SetLayer(-1, 207)
            gActiveCAD.SetColor(-1, colBlock8)
            Call AddLineBP(P0LT, P0LB) ' draw the center back line
            ' CbHem, BSideHem and the RB-prefixed points are not assigned in this method; they
            ' hold whatever earlier calls or runs left.
            Call AddLineBP(P0LT, CbHem)
            Call AddLineBP(P0LB, BSideHem) ' draw a line from P0LB to the lower side point 
            Select Case udtStyle.HemlineSweep
                Case 2
                    ' Moving the middle point 0.25 to the right of CbHem gives a shallow hem curve
                    ' under flare. The right side mirrors it with -0.25.
                    dpP0.X = CbHem.X + 0.25
                    dpP0.Y = CbHem.Y
                    Call AddArcBP(CbHem, dpP0, BSideHem)
                Case Else
                    Call AddLineBP(BSideHem, CbHem)
            End Select

            dpP0.X = CbNeckPt.X + 3
            dpP0.Y = P0RT.Y - 3
            gsPieceName = "Lower Left Back"
            Call DrawText(dpP0, 207)

            'draw the right bodice back neckline
            giBBodySide = 1 'specify left (1) or right (0) body side
            Call DrawNecklineBack(BackFinLength, 206, colBlock7) 'draw the right back neckline

            gActiveCAD.SetLayer(-1, 206)
            gActiveCAD.SetColor(-1, colBlock7)
            Call AddLineBP(CbNeckPt, P0RT) ' draw the center back marking line
            Call DrawLeftBackShoulderLine(RNeckPt, RShoulderPt) 'draw the back shoulder line when drawing the lower left back bodice        
            Call DrawBackArmhole(RNeckPt, RShoulderPt, RBArmDepth, RUarmMid, RArmscyeTop, RLArmMid) 'close the armhole
            Call AddLineBP(P0RT, P0RB)
            Select Case udtStyle.HemlineSweep
                Case 2
                    If udtStyle.WaistFit = 2 Then 'flare
                        Call AddLineBP(RBArmDepth, P0RB)
                    Else
                        Call AddLineBP(RBArmDepth, RBSideWaist)
                        Call AddLineBP(RBSideWaist, P0RB)
                        Call DrawDiamondMarking(RBSideWaist)
                    End If
                Case Else
                    If udtStyle.WaistFit = 2 Then 'flare
                        Call AddLineBP(RBArmDepth, P0RB)
                        Call DrawDiamondMarking(RBSideWaist)
                    Else
                        Call AddLineBP(RBArmDepth, RBSideWaist)
                        Call AddArcBP(RBSideWaist, RBMidHip, P0RB)
                        Call DrawDiamondMarking(RBSideWaist)
                    End If

            End Select
            dpP0.X = CbNeckPt.X - 4
            dpP0.Y = CbNeckPt.Y - 3
            gsPieceName = "Upper Right Back"
            Call DrawText(dpP0, 206)
            gActiveCAD.SetLayer(-1, 208)
            gActiveCAD.SetColor(-1, colBlock9)
            Call AddLineBP(P0RT, CbHem)
            Call AddLineBP(P0RT, P0RB) ' draw a line from P0RP to the lower side point 
            Call AddLineBP(P0RB, RBSideHem)

            Select Case udtStyle.HemlineSweep
                Case 2
                    dpP0.X = CbHem.X - 0.25
                    dpP0.Y = CbHem.Y
                    Call AddArcBP(CbHem, dpP0, RBSideHem)
                Case Else
                    Call AddLineBP(RBSideHem, CbHem)

            End Select
            dpP0.X = CbNeckPt.X - 3
            dpP0.Y = P0RT.Y - 3
            gsPieceName = "Lower Right Back"
            Call DrawText(dpP0, 208)

            'create seam allowance
            If udtSetting.SeamAll > 0 Then Call AddSeams(205, colBlock6, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(206, colBlock7, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(207, colBlock8, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(208, colBlock9, True)
            'separate the pieces
            Call GetSeparatePiecesBackOffset(dpP0)
            Call SeparatePieces(205, dpP0)
            ' Saved before X is changed below. Layer 205 takes the full returned offset, Y
            ' included. With a returned X of 30, layer 207 moves by (30,-5), 206 by (25,0) and 208
            ' by (25,-5).
            gdBackXOffset = dpP0.X
            dpP0.Y = -5
            Call SeparatePieces(207, dpP0)
            dpP0.X = dpP0.X - 5
            dpP0.Y = 0
            Call SeparatePieces(206, dpP0)
            dpP0.Y = -5
            Call SeparatePieces(208, dpP0)


        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ProcName, ex)
        End Try
    End Sub


End Module
