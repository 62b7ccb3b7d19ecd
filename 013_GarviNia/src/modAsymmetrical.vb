' Drafts asymmetric front pattern pieces: a crossover front split into left, right and side
' pieces, and the left and right fronts of a stepped inset panel coat. Each sub loads chest,
' waist, hip, bust and finished-length values into module-level fields and derives armhole depth,
' neck, shoulder and hem points from them. It then adds lines and arcs under several layers, adds
' seam allowances when SeamAll is positive, labels the pieces, and moves or flips them apart.
' Points are saved into globals such as gdpFArmDepth, gdpNeckTop and gdpCfHem; the coat right
' front reads gdpFArmDepth, so a front sub that stores it must run first.
Option Strict Off
Option Explicit On

Imports System.Reflection

Module modAsymmetrical
    ''' <summary>
    ''' Filled by GetSkirtFinLength at the start of each sub; FrontFinLength sets the hem level for
    ''' the side and center front points.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double

    ''' <summary>
    ''' Starts at -1; every sub passes it and colLayerColor to GetLayer before drawing and hands
    ''' both on to helpers that draw on their own.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As System.Drawing.Color

    ''' <summary>
    ''' These are module-level, so values persist between calls; a sub that doesn't reassign a
    ''' field, such as SideDartAngle in the coat right front, sees whatever the last sub left.
    ''' </summary>
    Dim FSideHem As Point2d
    Dim FSideHip As Point2d
    Dim FArmDepth As Point2d
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim SideDartAngle As Double
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim BChest As Double
    Dim FCenterHem As Point2d

    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    Dim P0, P1, P2L, P2R, P3R, P4R As Point2d
    Dim RFNeckPt As Point2d
    Dim RFSideHem As Point2d
    Dim RFSideHip As Point2d
    Dim CbWaist As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim BustAdj As Double
    Dim BWaist As Double

    Dim FLDartPoint As Point2d

    ''' <summary>
    ''' Drafts the crossover front: an outline with a straight center line ending at P0 under layer
    ''' 1, a flared variant under layer 3, and the bodice armhole, side seam and darts under layer
    ''' 7. Pieces 100, 101 and 102 are then seamed, labeled and moved apart, with 101 flipped.
    ''' </summary>
    Friend Sub Crossover1Front()

        Try
            giFBodySide = 0 ' = Center Front
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            CalcNeckline()

            CalcNeckShoulderPoints(BustAdj)

            ' Worked example: Cf 15 gives Depth 10. With Cb 16, CbWaist = 10 + 1 - 8 = 3, and case
            ' 0 then lowers Depth to 10 - (3 - 0.375) = 7.375. The other case keeps Depth at 10,
            ' and Depth is not read again in this sub.
            Depth = udtMeas.Cf / 3 * 2

            Select Case udtStyle.FDarts

                ' With no front darts, FArmDepth is replaced by a Locate result taken between the
                ' chest point at the reduced Depth and the side hem point, with Armdrop as the
                ' distance; it is then moved 0.5 in Y.
                Case 0
                    CbWaist = Depth + 1 - (udtMeas.Cb / 2)
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y = FArmDepth.Y + 0.5

                ' With darts, the side bust dart is recalculated and its angle at FUDartPoint
                ' between SideTop and SideBottom is kept. FArmDepth.Y gains twice the bust
                ' adjustment, so BustAdj 0.25 adds 0.5.
                Case Else   'Bust dart closed 
                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
                    FArmDepth.Y = FArmDepth.Y + (BustAdj * 2) ' raises depth point
            End Select

            ' save for style 25
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            ' Right-side points mirror the left ones by negating X at the same Y, so the outline
            ' is symmetric until the hem flare is applied.
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            RFSideHip.X = FHip
            RFSideHip.Y = -udtSetting.HipDepth

            RFSideHem.X = FHip
            RFSideHem.Y = FSideHem.Y

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            RFNeckPt.X = -NeckPt.X
            RFNeckPt.Y = NeckPt.Y

            ' A positive ShoulderLength lifts the shoulder point 0.25 before Locate places it from
            ' NeckPt using that length; gdFShLth then records the resulting neck-to-shoulder
            ' distance.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' ShoulderRight, taken from LocateMid on the neck and shoulder points, starts the
            ' curved crossover edge that ends at WaistLeftDart.
            LocateMid(NeckPt, ShoulderPt, ShoulderRight)

            ' The left waist dart sits 1 to the right of the upper dart point at hip level; the
            ' right one mirrors it.
            WaistLeftDart.X = FUDartPoint.X + 1
            WaistLeftDart.Y = FSideHip.Y

            WaistRightDart.X = -WaistLeftDart.X
            WaistRightDart.Y = WaistLeftDart.Y

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            GetLayer(iLayerNum, colLayerColor, 1)

            ' P0 is the intersection of the line from the neck toward the right side hem with the
            ' line from the right hip to the right waist dart. It ends the straight center line,
            ' gives FCenterHem its X, and is saved as gdpNeckTop.
            FindInt(NeckPt, RFSideHem, RFSideHip, WaistRightDart, P0)
            AddLineBP(NeckPt, P0)

            AddLineBP(NeckPt, ShoulderRight)

            AddLineBP(FSideHip, WaistLeftDart)

            dpP0.X = WaistLeftDart.X
            dpP0.Y = WaistLeftDart.Y + 1
            AddArcBP(ShoulderRight, dpP0, WaistLeftDart)

            FCenterHem.X = P0.X
            FCenterHem.Y = RFSideHem.Y
            AddLineBP(P0, FCenterHem)

            AddLineBP(FSideHip, FSideHem)
            AddLineBP(FSideHem, FCenterHem)

            ' save for Back Collar
            gdpNeckTop.X = P0.X
            gdpNeckTop.Y = P0.Y

            ' Draw Grainline 
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            GetLayer(iLayerNum, colLayerColor, 3)
            ' LinePt re-places RFSideHem from NeckPt at its original distance, using the HemFlare
            ' angle. The flared point replaces the unflared one for the rest of the sub and is
            ' what gdpCfHem stores.
            LegLength = LINELENGTH(NeckPt, RFSideHem)
            LinePt(NeckPt, RFSideHem, LegLength, DEG2RAD(udtSetting.HemFlare), RFSideHem)

            AddLineBP(NeckPt, RFSideHem)

            AddLineBP(NeckPt, ShoulderRight)

            AddLineBP(FSideHip, WaistLeftDart)

            dpP0.X = WaistLeftDart.X
            dpP0.Y = WaistLeftDart.Y + 1
            AddArcBP(ShoulderRight, dpP0, WaistLeftDart)

            AddLineBP(FSideHip, FSideHem)

            dpP0.X = FSideHem.X + 0.25
            dpP0.Y = FSideHem.Y
            ' The hem arc runs from the side hem, through a point 0.25 to its right, to the flared
            ' right hem.
            AddArcBP(FSideHem, dpP0, RFSideHem)

            ' save for back hem
            gdpCfHem.X = RFSideHem.X
            gdpCfHem.Y = RFSideHem.Y

            ' Draw Grainline 
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            GetLayer(iLayerNum, colLayerColor, 7)
            DrawBustPt()

            ' Dart/shoulder Line
            AddLineBP(ShoulderPt, ShoulderRight)

            ' Silhouette 2 (dolman) draws its own left side. Any other value draws the armhole,
            ' side seam and upper darts from the points computed above.
            Select Case udtStyle.Silhouette
                Case 2 'dolman bodice
                    DrawLeftSideDolmanFront(NeckPt, ShoulderPt, iLayerNum, colLayerColor)
                Case Else
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

                    DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

                    DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select


            AddLineBP(FSideWaist, FSideHip)
            AddLineBP(FSideHip, WaistLeftDart)

            dpP0.X = WaistLeftDart.X
            dpP0.Y = WaistLeftDart.Y + 1
            AddArcBP(ShoulderRight, dpP0, WaistLeftDart)

            ' The side front grainline is vertical, 4 to the right of the arm depth point, running
            ' from that level to 2 past hip level.
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHip.Y + 2
            DrawGrainline(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y - 2
            ' gsPieceName is assigned immediately before each text call so each label gets its own
            ' name. The Left and Right Front labels share a position because piece 101 is moved
            ' afterwards.
            gsPieceName = "Side Front"
            DrawStyleText(dpP0, 102)

            dpP0.X = -3
            dpP0.Y = WaistLeftDart.Y - 2
            gsPieceName = "Left Front"
            DrawText(dpP0, 100)

            dpP0.X = -3
            dpP0.Y = WaistLeftDart.Y - 2
            gsPieceName = "Right Front"
            DrawText(dpP0, 101)

            ' Piece 102 is shifted by (-6, 6), and piece 101 by 25 in X and then flipped, so the
            ' right front sits mirrored beside the left.
            dpP0.X = -6
            dpP0.Y = 6
            SeparatePieces(102, dpP0)

            dpP0.X = 25
            dpP0.Y = 0
            SeparatePieces(101, dpP0)
            FlipSelectedVertical(101)


        Catch ex As Exception
            ' Any exception is reported with this sub's name, obtained through reflection, and is
            ' not rethrown here.
            Dim st As String = MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Drafts the stepped inset panel coat's left front as piece 100 using the no-dart depth
    ''' calculation, and stores FArmDepth in gdpFArmDepth for the right front.
    ''' </summary>
    Sub SheathSteppedInsetPanelCoatFront()

        Try
            giFBodySide = 0 ' = Center Front

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)

            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' This is the same derivation as Crossover1Front's no-dart case: Cf 15 and Cb 16 give
            ' Depth 7.375.
            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - (udtMeas.Cb / 2)
            Depth = Depth - (CbWaist - 0.375)

            SideDartAngle = 0

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            ' FSideWaist first sits at Y 0 in line with FArmDepth, so gdFSideseamLength equals
            ' FArmDepth's Y distance from 0; FArmDepth.Y 8.5 gives 8.5.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The neckline goes straight to piece 100 with colUFront rather than the current layer
            ' values, and SideDartAngle is 0 here.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' save for arm section
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            ' FSideWaist is moved onto FArmDepth itself before the skirt is drawn, so the skirt
            ' starts at the arm depth point rather than at Y 0.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y

            'NO than Draw Coat side front
            DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            ' Only piece 100 receives seam allowances in this sub.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Left Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Drafts the coat right front (body side 2) as pieces 101 and 102. The bodice comes from
    ''' shared helpers, followed by a stepped center front of Side-length segments and a flare
    ''' panel, each drawn under layers 3 and 7. Both pieces are then flipped and moved apart.
    ''' </summary>
    Sub SheathSteppedInsetPanelCoatRightFront()

        ' Sets the length of each segment in the stepped center front.
        Dim Side As Double = 4

        Try
            giFBodySide = 2
            GetLayer(iLayerNum, colLayerColor, 3)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - (udtMeas.Cb / 2)
            Depth = Depth - (CbWaist - 0.375)

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            ' SideDartAngle isn't assigned in this sub, so the neckline uses the value left by the
            ' last front sub that ran (0 after a no-dart draft).
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)

            GetLayer(iLayerNum, colLayerColor, 3)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' FUDartPoint is filled here for this piece before it is marked.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            CircleMarking(FUDartPoint)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' The armhole uses the saved gdpFArmDepth rather than this sub's FArmDepth, so it
            ' depends on an earlier front sub having stored that value.
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, gdpFArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)


            'NO Draw coat center front
            gdpCfHem.X = 0
            gdpCfHem.Y = FrontFinLength

            ' P0 comes from Locate on the center line from gdpCenterTop to gdpCenterBottom with
            ' distance FHip, and P1 is Side back toward the top. The LinePt calls then use angles
            ' -gdRAngle, -gdRAngle, gdRAngle and -gdRAngle, each at length Side, to build the
            ' steps P1, P2R, P2L and P3R, which end at the center front hem.
            Locate(gdpCenterTop, gdpCenterBottom, FHip, P0)
            Locate(P0, gdpCenterTop, Side, P1)

            LinePt(P0, P1, Side, -gdRAngle, P1)
            LinePt(P1, P0, Side, -gdRAngle, P2R)
            LinePt(P2R, P1, Side, gdRAngle, P2L)
            LinePt(P2L, P2R, Side, -gdRAngle, P3R)

            AddLineBP(gdpCenterTop, P0)
            AddLineBP(P0, P1)
            AddLineBP(P1, P2R)
            AddLineBP(P2R, P2L)
            AddLineBP(P2L, P3R)
            AddLineBP(P3R, gdpCfHem)

            gdpCfHem.X = 0
            gdpCfHem.Y = FrontFinLength
            If udtSetting.SeamAll > 0 Then FinishCfHemAllowance(True)

            ' The same stepped line is drawn again under layer 7 after the hem allowance.
            GetLayer(iLayerNum, colLayerColor, 7)

            AddLineBP(gdpCenterTop, P0)
            AddLineBP(P0, P1)
            AddLineBP(P1, P2R)
            AddLineBP(P2R, P2L)
            AddLineBP(P2L, P3R)
            AddLineBP(P3R, gdpCfHem)

            ' Locate1 Medium point
            Locate(gdpCenterTop, gdpCenterBottom, udtSetting.FinLength + 2, P4R)
            LinePt(gdpCenterTop, P4R, udtSetting.FinLength + 2, gdRAngle + DEG2RAD(10), P4R)
            AddLineBP(gdpCenterTop, P4R)

            dpP0.X = gdpCfHem.X + 0.25
            dpP0.Y = gdpCfHem.Y
            AddArcBP(gdpCfHem, dpP0, P4R)

            dpP0.X = P3R.X + 2
            dpP0.Y = P3R.Y - 1
            dpP1.X = dpP0.X
            ' The grainline end sits 2 past the front finished length, the same side hem level
            ' that Crossover1Front uses.
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)

            GetLayer(iLayerNum, colLayerColor, 3)

            ' As in the left front, the skirt starts at the arm depth point.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y

            DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Right Front"
            DrawText(dpP0, 101)

            dpP0.X = P3R.X + 3
            dpP0.Y = P3R.Y
            gsPieceName = "Right Front Flare"
            DrawText(dpP0, 102)

            ' gdpCfHem is cleared to (0, 0) after its last use in this sub.
            gdpCfHem.X = 0
            gdpCfHem.Y = 0

            ' Both pieces are flipped before being moved: piece 101 by 20 and piece 102 by 35 in
            ' X, with Y still 0 from the earlier assignment.
            FlipSelectedVertical(101)
            FlipSelectedVertical(102)

            dpP0.X = 20
            dpP0.Y = 0
            SeparatePieces(101, dpP0)

            dpP0.X = 35
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)

        End Try

    End Sub


End Module
