' Drafts two colour-block garment variants on the active CAD drawing: a flared back cut into a
' shoulder yoke, a center back strip and a lower side section, and a straight front cut into eight
' sections. Each routine fills shared module and global points from the measurements, derives
' band-edge points from a fixed 1.5 band width, and then draws each section on its own layer and
' colour, so seams, labels and SeparatePieces can act one layer at a time. The scratch points dpP0
' and dpP1 are reused for arc mid-points, label positions and offsets, so each is set again before
' use. The back arm depth is calculated from gdFSideseamLength, which the front routine builds up
' from its side-seam segments.
Partial Module modColorBlocks

    ''' <summary>
    ''' Front arm-depth point, filled by CalcSheathSideBustDart and then raised by the bust
    ''' adjustment.
    ''' </summary>
    Dim FArmDepth As modStructures.Point2d

    ''' <summary>
    ''' Second back neck-arc point, 1.0 along the arc, used as the middle of yoke A's neck edge.
    ''' </summary>
    Dim P0 As modStructures.Point2d

    ''' <summary>
    ''' Right-hand front neck point; it ends the right neck arcs and starts the right shoulder line.
    ''' </summary>
    Dim RNeckPt As modStructures.Point2d


    ''' <summary>
    ''' Builds the back as yoke A (layer 104), center strip C (107) and lower section D (105), all
    ''' divided by one horizontal line three units above the side hem.
    ''' </summary>
    Friend Sub Mondrian1FlaredBack()
        giBBodySide = 0

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        GetCbNeckPoint(CbNeckPt)

        dBandWidth = 1.5
        ' Depth is two thirds of the Cf measurement, e.g. a Cf of 15 gives 10.
        Depth = udtMeas.Cf / 3 * 2

        CalculateBackLeftSidePoints()
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y


        ' dpP0 sits 0.5 right of the center back neck and acts as the mid-point that defines the
        ' neck arc; P0RT lies 0.75 (half a band) along that arc toward BNeckPt, and P0 lies 1.0
        ' along it.
        dpP0.X = CbNeckPt.X + 0.5
        dpP0.Y = CbNeckPt.Y
        LocatePtArc(CbNeckPt, dpP0, BNeckPt, dBandWidth / 2, P0RT)

        LocatePtArc(CbNeckPt, dpP0, BNeckPt, dBandWidth / 2 + 0.25, P0)
        ' P2RB is 3 (two band widths) from the side hem toward the hip; P1RB drops straight down
        ' from P0RT, and P2LB drops from center back, to that same height.
        Locate(BSideHem, BSideHip, dBandWidth * 2, P2RB)
        P1RB.X = P0RT.X
        P1RB.Y = P2RB.Y
        P2LB.X = CbNeckPt.X
        P2LB.Y = P2RB.Y

        'Right back shoulder yoke A
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Yoke A's neck edge runs from P0RT through P0 to BNeckPt, so it starts where the center
        ' strip's arc ends.
        AddArcBP(P0RT, P0, BNeckPt)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        'Outline shoulder yoke B -side back
        AddLineBP(P0RT, P1RB)
        AddLineBP(BSideWaist, P2RB)
        AddLineBP(P1RB, P2RB)

        'Center back section C
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        ' This is the same mid-point as before, so the center strip's arc to P0RT follows the
        ' curve that was used to place P0RT.
        dpP0.X = CbNeckPt.X + 0.5
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, P0RT)
        AddLineBP(CbNeckPt, P2LB)
        AddLineBP(P0RT, P1RB)
        AddLineBP(P2LB, P1RB)

        'Side back section D
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' Levels the side hem with the center back hem so that section D's bottom edge is
        ' horizontal.
        BSideHem.Y = CbHem.Y

        AddLineBP(P2LB, P2RB)
        AddLineBP(P2LB, CbHem)
        AddLineBP(P2RB, BSideHem)

        DrawHemline(CbHem, BSideHem)
        'Back hem allowance
        If udtSetting.SeamAll > 0 Then
            DrawStraightBackHemAllowance(True, BSideHem, CbHem)
        End If

        'Seam allowances
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        ' gsPieceName must be set before each DrawText call, because the label text comes from it.
        gsPieceName = "Back Section 1"
        DrawText(dpP0, 104)

        dpP0.X = CbNeckPt.X + 0.125
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back Section 2"
        DrawText(dpP0, 107)

        dpP0.X = CbHem.X + 2
        dpP0.Y = P2LB.Y - 0.5
        gsPieceName = "Back Section 3"
        DrawText(dpP0, 105)

        ' Each layer is moved left by 10 plus HemFlare (13 plus HemFlare for the center strip),
        ' e.g. a HemFlare of 2 gives -12; section D also drops by 3.
        dpP0.X = -(10 + udtSetting.HemFlare)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -(10 + udtSetting.HemFlare)
        dpP0.Y = -3
        SeparatePieces(105, dpP0)

        dpP0.X = -(13 + udtSetting.HemFlare)
        dpP0.Y = 0
        SeparatePieces(107, dpP0)

    End Sub

    ''' <summary>
    ''' Builds a symmetric front from left points and their R-prefixed right counterparts: three
    ''' upper pieces, a horizontal band, a center panel, two side panels and a hem band, on layers
    ''' 200 to 207.
    ''' </summary>
    Friend Sub Mondrian2StraightFront()
        Try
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

            dBandWidth = 1.5
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Arm depth is raised by twice the bust adjustment and copied to gdpFArmDepth; the
            ' side dart above was calculated before this change.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            CalculateFrontRightSidePoints()

            ' Each neck arc is defined by a mid-point 0.25 off center front, and P0LT and P0RT lie
            ' 0.75 along those arcs, one on each side.
            dpP1.X = CfNeckPt.X - 0.25
            dpP1.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP1, NeckPt, dBandWidth / 2, P0LT)

            dpP1.X = CfNeckPt.X + 0.25
            dpP1.Y = CfNeckPt.Y
            LocatePtArc(CfNeckPt, dpP1, RNeckPt, dBandWidth / 2, P0RT)

            ' P1LT and P1RT sit 1.0 from arm depth toward the side top and form the lower edge of
            ' the upper pieces.
            Locate(FArmDepth, SideTop, 1.0#, P1LT)
            Locate(RFArmDepth, RSideTop, 1.0#, P1RT)

            ' Leg length is measured before SideTop moves, so the dart bottom can be placed the
            ' same distance below the new top.
            LegLength = LINELENGTH(SideTop, SideBottom)

            'top sideseam point for front
            Locate(FArmDepth, SideTop, 1.0# + dBandWidth, SideTop)
            Locate(RFArmDepth, RSideTop, 1.0# + dBandWidth, RSideTop)
            ' Dart point and bottom shift vertically only, e.g. with SideTop.Y at 20 and a leg
            ' length of 5, SideBottom.Y becomes 15.
            FUDartPoint.Y = SideTop.Y
            RFUDartPoint.Y = SideTop.Y
            SideBottom.Y = SideTop.Y - LegLength
            RSideBottom.Y = SideBottom.Y
            ' The P2 points drop from P0LT and P0RT to the side top and then to 3 above the side
            ' hem; the P4 points mark that same height at the side hems.
            P2LT.X = P0LT.X
            P2LT.Y = SideTop.Y
            P2LB.X = P2LT.X
            P2LB.Y = FSideHem.Y + (dBandWidth * 2)
            P2RT.X = P0RT.X
            P2RT.Y = SideTop.Y
            P2RB.X = P2RT.X
            P2RB.Y = FSideHem.Y + (dBandWidth * 2)
            P4LT.X = FSideHem.X
            P4LT.Y = FSideHem.Y + (dBandWidth * 2)
            P4RT.X = RFSideHem.X
            P4RT.Y = P4LT.Y

            'FRONT Upper Bodice A
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            dpP1.X = CfNeckPt.X - 0.25
            dpP1.Y = CfNeckPt.Y
            ' dpP1 is both the mid-point input and the output, so it ends 1.0 along the neck arc
            ' as the middle of section 1's neck edge.
            LocatePtArc(CfNeckPt, dpP1, NeckPt, dBandWidth / 2 + 0.25, dpP1)
            AddArcBP(P0LT, dpP1, NeckPt)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            AddLineBP(FArmDepth, P1LT)
            ' gdFSideseamLength starts with this upper segment and later grows by the band and
            ' lower side segments; the back routine passes the total to CalcBackArmDepth.
            gdFSideseamLength = LINELENGTH(FArmDepth, P1LT)

            ' The corner at P0LT's X and P1LT's height closes section 1 with one vertical line and
            ' one horizontal line.
            dpP0.X = P0LT.X
            dpP0.Y = P1LT.Y
            AddLineBP(P0LT, dpP0)

            dpP0.X = P0LT.X
            dpP0.Y = P1LT.Y
            AddLineBP(P1LT, dpP0)

            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Section 1"
            DrawStyleText(dpP0, 200)

            'FRONT Upper Bodice B
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)
            ' Section 2 is the narrow center strip between the two neck points, arced through
            ' CfNeckPt.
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

            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)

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
            DrawText(dpP0, 202)

            'Working center
            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)
            ' The band runs the full width between the P1 line and the repositioned side tops.
            AddLineBP(P1LT, P1RT)
            AddLineBP(SideTop, RSideTop)
            AddLineBP(P1LT, SideTop)
            gdFSideseamLength += LINELENGTH(SideTop, P1LT)

            AddLineBP(P1RT, RSideTop)

            ' The grainline follows center front inside the band, inset 0.125 from each edge.
            dpP0.X = CfNeckPt.X
            dpP0.Y = P1LT.Y - 0.125
            dpP1.X = dpP0.X
            dpP1.Y = SideTop.Y + 0.125
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfNeckPt.X - 4
            dpP0.Y = P1LT.Y - 0.5
            gsPieceName = "Section 4"
            DrawText(dpP0, 203)

            'Front trouser-type block C
            gActiveCAD.SetLayer(-1, 204)
            gActiveCAD.SetColor(-1, colBlock5)

            ' The center panel is a rectangle from the side-top line down to 3 above the hem,
            ' between the P0 verticals.
            AddLineBP(P2LT, P2LB)
            AddLineBP(P2RT, P2RB)
            AddLineBP(P2LT, P2RT)
            AddLineBP(P2LB, P2RB)

            dpP0.X = P2LT.X + 0.125
            dpP0.Y = P2LT.Y - 2
            gsPieceName = "Section 5"
            DrawText(dpP0, 204)

            'Front trouser-type block C
            gActiveCAD.SetLayer(-1, 205)
            gActiveCAD.SetColor(-1, colBlock6)
            ' The left side panel follows the repositioned dart legs to the side waist and then to
            ' the hip.
            AddLineBP(SideBottom, FUDartPoint)
            AddLineBP(FUDartPoint, P2LT)
            AddLineBP(SideBottom, FSideWaist)
            gdFSideseamLength += LINELENGTH(SideBottom, FSideWaist)

            ' A WaistFit of 2 draws a straight waist-to-hip line; any other value curves the line
            ' through FMidHip.
            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select
            AddLineBP(P2LT, P2LB)
            AddLineBP(FSideHip, P4LT)
            AddLineBP(P2LB, P4LT)

            dpP0.X = SideBottom.X + 4
            dpP0.Y = SideBottom.Y - 2
            gsPieceName = "Section 6"
            DrawText(dpP0, 205)

            'Right front trouser-type block D
            gActiveCAD.SetLayer(-1, 206)
            gActiveCAD.SetColor(-1, colBlock7)
            AddLineBP(RSideBottom, RFUDartPoint)
            AddLineBP(RFUDartPoint, P2RT)
            AddLineBP(RSideBottom, RFSideWaist)

            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(RFSideWaist, RFSideHip)
                Case Else
                    AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
            End Select

            AddLineBP(P2RT, P2RB)
            AddLineBP(RFSideHip, P4RT)
            AddLineBP(P2RB, P4RT)

            dpP0.X = RFUDartPoint.X + 1
            dpP0.Y = RSideBottom.Y - 2
            gsPieceName = "Section 7"
            DrawText(dpP0, 206)

            'Right front side hem
            gActiveCAD.SetLayer(-1, 207)
            gActiveCAD.SetColor(-1, colBlock8)
            ' The hem band lies between the P4 line and the hemline.
            AddLineBP(P4LT, P4RT)
            AddLineBP(P4LT, FSideHem)
            AddLineBP(P4RT, RFSideHem)
            DrawHemline(FSideHem, RFSideHem)
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(True, RFSideHem, FSideHem)

            dpP0.X = CfNeckPt.X
            dpP0.Y = P4LT.Y - 0.125
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 0.125
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfNeckPt.X - 4
            dpP0.Y = P4LT.Y - 1
            gsPieceName = "Section 8"
            DrawText(dpP0, 207)

            'Seam Allowances
            If udtSetting.SeamAll > 0 Then AddSeams(200, colBlock1, True)
            If udtSetting.SeamAll > 0 Then AddSeams(201, colBlock2, True)
            If udtSetting.SeamAll > 0 Then AddSeams(202, colBlock3, True)
            If udtSetting.SeamAll > 0 Then AddSeams(203, colBlock4, True)
            If udtSetting.SeamAll > 0 Then AddSeams(204, colBlock5, True)
            If udtSetting.SeamAll > 0 Then AddSeams(205, colBlock6, True)
            If udtSetting.SeamAll > 0 Then AddSeams(206, colBlock7, True)
            If udtSetting.SeamAll > 0 Then AddSeams(207, colBlock8, True)

            ' Upper pieces move up 6 and spread 3 apart, the band moves up 3, the side panels move
            ' out 3 and the hem band moves down 4; a Y value carries over between calls until it
            ' is reset, and layer 204 gets no offset.
            dpP0.X = -3
            dpP0.Y = 6
            SeparatePieces(200, dpP0)

            dpP0.X = 0
            SeparatePieces(201, dpP0)

            dpP0.X = 3
            SeparatePieces(202, dpP0)

            dpP0.X = 0
            dpP0.Y = 3
            SeparatePieces(203, dpP0)

            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(205, dpP0)

            dpP0.X = 3
            SeparatePieces(206, dpP0)

            dpP0.X = 0
            dpP0.Y = -4
            SeparatePieces(207, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(sProcName, ex)

        End Try
    End Sub

End Module
