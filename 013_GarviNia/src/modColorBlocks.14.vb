' Drafts a front piece and two back pieces, each with both halves drawn: one half's points are
' computed from the measurement and style settings, then mirrored to give the other half. The
' front routine draws the left half, calls CalculateFrontRightSidePoints to mirror about x = 0,
' and draws again with giFBodySide = 1. The back routine does the same with
' CalculateBackLeftSidePoints, mirroring about the centre-back line at x = -gdBodyWidth. Both
' routines reuse module-level points such as ShoulderPt, UarmMid and the R-prefixed copies, so
' each overwrites what the other left. The back reads gdFSideseamLength, which is set in the front
' routine, so the front must run first.
#Region "Imports"

Imports System.Reflection
Imports CADEngine
Imports CADEngine.modEntityHandling
Imports CADEngine.CameoMath
Imports CADEngine.CameoMessageBoxResult
Imports CADEngine.CameoMessageBoxButtons
Imports CADEngine.CameoMessageBoxIcon
Imports CADEngine.modSize
Imports CADEngine.modLayers

#End Region
Partial Module modColorBlocks
#Region "Variables"

    'Point Variables
    'Measurement Variables

    'Layer Variables

#End Region

#Region "Both Sides Front"

    ''' <summary>
    ''' Computes the left front half, mirrors it, then draws both halves on layer 200 and joins them
    ''' at the hem; any exception is passed to GeneralError with this method's name.
    ''' </summary>
    Friend Sub ColorBlocksBothSidesFront()
        Try
            ' Side flag 0 for the first half; it is switched to 1 before the neckline and shoulder
            ' are redrawn for the mirrored half.
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetCfNeckPoint(CfNeckPt)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Two thirds of the Cf measurement, e.g. Cf = 15 gives Depth = 10.
            Depth = udtMeas.Cf / 3 * 2

            Select Case udtStyle.FDarts
                Case 0
                    ' Without darts the depth is pulled down by the back measurement: with Depth =
                    ' 10 and Cb = 16, CbWaist = 10 + 1 - 8 = 3 and Depth becomes 10 - 2.625 =
                    ' 7.375.
                    CbWaist = Depth + 1 - udtMeas.Cb / 2
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength
                    ' Arm depth is found on the line from the chest point at Depth to the hip
                    ' point at the finished length, using the Armdrop setting as the distance,
                    ' then raised half a unit.
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y = FArmDepth.Y + 0.5
                Case Else
                    ' With darts, the side bust dart sets SideTop and SideBottom, and its angle at
                    ' FUDartPoint is passed to the neckline; arm depth is raised by twice the bust
                    ' adjustment instead.
                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
                    FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            End Select

            gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, modLayerConstants.colBlock1)
            ' Neck and shoulder points are read back from the globals that DrawNecklineFront
            ' fills, so this must follow that call.
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Select Case udtStyle.FDarts
                Case 4, 5, 6 : CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select
            ' Mirrors points computed by the armhole and dart steps above, so it must come after
            ' them and before any drawing of the second half.
            CalculateFrontRightSidePoints()

            gActiveCAD.SetLayer(-1, 200) : gActiveCAD.SetColor(-1, modLayerConstants.colBlock1)
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Select Case udtStyle.FDarts
                Case 1, 2, 4, 5 : DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select
            ' A flared hem or a straight waist fit gives one straight line from waist to hem;
            ' otherwise the seam curves through the mid-hip point and then runs straight to the
            ' hem.
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(FSideHip, FSideHem)
            End If

            giFBodySide = 1
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 200, modLayerConstants.colBlock1)
            DrawBustPt()
            DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)
            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)
            Select Case udtStyle.FDarts
                Case 1, 2, 4, 5 : DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
            End Select
            DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)
            If udtStyle.HemlineSweep = 2 Or udtStyle.WaistFit = 2 Then
                AddLineBP(RFSideWaist, RFSideHem)
            Else
                AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
                AddLineBP(RFSideHip, RFSideHem)
            End If

            ' The two hem corners are joined by an arc through the centre-front hem when the hem
            ' sweeps, else by a straight line.
            Select Case udtStyle.HemlineSweep
                Case 2
                    AddArcBP(FSideHem, CfHem, RFSideHem)
                Case Else
                    AddLineBP(FSideHem, RFSideHem)
            End Select

            ' Sets the piece label and the point dpP0 beside the arm depth.
            dpP0.X = -3 : dpP0.Y = FArmDepth.Y : gsPieceName = "Front"
        Catch ex As Exception
            Dim msg As String = MethodBase.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try
    End Sub

#End Region

#Region "Both Sides Back"

    ''' <summary>
    ''' Draws the left back on layer 104 and the mirrored right back on layer 105, then moves the
    ''' two pieces apart with SeparatePieces.
    ''' </summary>
    Friend Sub ColorBlocksBothSidesBack()
        Try
            giBBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

            Depth = udtMeas.Cf / 3 * 2

            ' The back is drafted to the right of the centre-back line at x = -gdBodyWidth, so its
            ' points are body width minus the chest, waist or hip measure.
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth

            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0

            DrawNecklineBack(BackFinLength, 104, modLayerConstants.colUBack)
            GetLayer(iLayerNum, colLayerColor, 2)
            ' Uses the front side-seam length left by the front routine so the back side seam can
            ' be set against it.
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
            BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
            ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
            DrawBackShoulderLine(BNeckPt, ShoulderPt)
            CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            CalculateBackLeftSidePoints()
            DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
            ' Straight waist fit runs one line from arm depth to hem; otherwise the seam breaks at
            ' the waist, and with no sweep it curves over the hip. A diamond mark is placed at the
            ' side waist in every case except a flared hem with a straight waist fit.
            Select Case udtStyle.HemlineSweep
                Case 2
                    Select Case udtStyle.WaistFit
                        Case 2
                            AddLineBP(BArmDepth, BSideHem)
                        Case Else
                            AddLineBP(BArmDepth, BSideWaist)
                            AddLineBP(BSideWaist, BSideHem)
                            DrawDiamondMarking(BSideWaist)
                    End Select
                Case Else
                    Select Case udtStyle.WaistFit
                        Case 2
                            AddLineBP(BArmDepth, BSideHem)
                            DrawDiamondMarking(BSideWaist)
                        Case Else
                            AddLineBP(BArmDepth, BSideWaist)
                            AddArcBP(BSideWaist, BMidHip, BSideHip)
                            AddLineBP(BSideHip, BSideHem)
                            DrawDiamondMarking(BSideWaist)
                    End Select
            End Select
            Select Case udtStyle.HemlineSweep
                Case 2
                    ' For a swept hem the arc's middle point sits 0.25 to the right of the
                    ' centre-back hem; the mirrored half at the later step uses 0.25 to the left.
                    dpP0.X = CbHem.X + 0.25 : dpP0.Y = CbHem.Y : AddArcBP(CbHem, dpP0, BSideHem)
                Case Else
                    AddLineBP(BSideHem, CbHem)
            End Select

            giBBodySide = 1
            DrawNecklineBack(BackFinLength, 105, modLayerConstants.colUSBack)
            GetLayer(iLayerNum, colLayerColor, 8)
            DrawLeftBackShoulderLine(RNeckPt, RShoulderPt)
            DrawBackArmhole(RNeckPt, RShoulderPt, RBArmDepth, RUarmMid, RArmscyeTop, RLArmMid)
            Select Case udtStyle.HemlineSweep
                Case 2
                    Select Case udtStyle.WaistFit
                        Case 2
                            AddLineBP(RBArmDepth, RBSideHem)
                        Case Else
                            AddLineBP(RBArmDepth, RBSideWaist)
                            AddLineBP(RBSideWaist, RBSideHem)
                            DrawDiamondMarking(RBSideWaist)
                    End Select
                Case Else
                    Select Case udtStyle.WaistFit
                        Case 2
                            AddLineBP(RBArmDepth, RBSideHem)
                            DrawDiamondMarking(RBSideWaist)
                        Case Else
                            AddLineBP(RBArmDepth, RBSideWaist)
                            AddArcBP(RBSideWaist, RBMidHip, RBSideHip)
                            AddLineBP(RBSideHip, RBSideHem)
                            DrawDiamondMarking(RBSideWaist)
                    End Select
            End Select
            Select Case udtStyle.HemlineSweep
                Case 2
                    dpP0.X = CbHem.X - 0.25 : dpP0.Y = CbHem.Y : AddArcBP(CbHem, dpP0, RBSideHem)
                Case Else
                    AddLineBP(RBSideHem, CbHem)
            End Select

            dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2 : gsPieceName = "Left Back"
            dpP0.X = -(gdBodyWidth + 3) : dpP0.Y = Depth + 2 : gsPieceName = "Right Back"
            GetSeparatePiecesBackOffset(dpP0)
            ' gdBackXOffset takes dpP0.X as it stands after the first piece is placed, and the
            ' second piece is placed 5 units further left.
            SeparatePieces(104, dpP0) : gdBackXOffset = dpP0.X : dpP0.X = dpP0.X - 5 : SeparatePieces(105, dpP0)

        Catch ex As Exception
            Dim msg As String = MethodBase.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try
    End Sub

#End Region

#Region "Calculate Repeat Points"

    ''' <summary>
    ''' Finishes the left front's waist, hip and hem points, records the front side-seam length, and
    ''' copies every left point with X negated to the R-prefixed right-half points.
    ''' </summary>
    Private Sub CalculateFrontRightSidePoints()
        Dim dDist As Double
        ' Straight waist fit drops the side seam vertically from the dart's lower side point
        ' (darts 1 and 2) or from arm depth; otherwise, e.g. FHip = 10 gives waist X = -9.25 and
        ' hip X = -10.
        Select Case udtStyle.WaistFit
            Case 2
                Select Case udtStyle.FDarts
                    Case 1, 2 : FSideWaist.X = SideBottom.X
                    Case Else : FSideWaist.X = FArmDepth.X
                End Select
                FSideHip.X = FSideWaist.X
            Case Else
                FSideWaist.X = -(FHip - 0.75) : FSideHip.X = -FHip
        End Select
        FSideHip.Y = -udtSetting.HipDepth
        ' The mid-hip point, 0.25 above the hip, is the middle point for the waist-to-hip arc.
        FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25
        FSideHem.X = FSideHip.X : FSideHem.Y = FrontFinLength
        CfHem.X = CfNeckPt.X : CfHem.Y = FrontFinLength

        Select Case udtStyle.HemlineSweep
            Case 2
                Select Case udtStyle.WaistFit
                    ' For a swept hem, the unflared seam length from waist to hem is measured
                    ' first; the hem is then moved out by HemFlare and passed to Locate with that
                    ' length, so the flared seam is set from the unflared length.
                    Case 2 : dDist = LINELENGTH(FSideWaist, FSideHem)
                    Case Else : dDist = LENGTHOFARC(FSideWaist, FMidHip, FSideHip) + LINELENGTH(FSideHip, FSideHem)
                End Select
                FSideHem.X = FSideHip.X - udtSetting.HemFlare
                Locate(FSideWaist, FSideHem, dDist, FSideHem)
        End Select
        Select Case udtStyle.FDarts
            ' With darts 1 or 2 the seam length leaves out the span between SideTop and SideBottom
            ' taken by the dart.
            Case 1, 2 : gdFSideseamLength = LINELENGTH(FArmDepth, SideTop) + LINELENGTH(SideBottom, FSideWaist)
            Case Else : gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
        End Select

        ' Mirroring across centre front at x = 0 only flips the sign of X; Y is kept.
        RNeckPt.X = -NeckPt.X : RNeckPt.Y = NeckPt.Y
        RShoulderPt.X = -ShoulderPt.X : RShoulderPt.Y = ShoulderPt.Y
        RArmscyeTop.X = -ArmscyeTop.X : RArmscyeTop.Y = ArmscyeTop.Y
        RArmscyeBottom.X = -ArmscyeBottom.X : RArmscyeBottom.Y = ArmscyeBottom.Y
        RFArmDepth.X = -FArmDepth.X : RFArmDepth.Y = FArmDepth.Y
        RFSideWaist.X = -FSideWaist.X : RFSideWaist.Y = FSideWaist.Y
        RFUDartPoint.X = -FUDartPoint.X : RFUDartPoint.Y = FUDartPoint.Y
        RUarmMid.X = -UarmMid.X : RUarmMid.Y = UarmMid.Y
        RLArmMid.X = -LArmMid.X : RLArmMid.Y = LArmMid.Y
        RSideTop.X = -SideTop.X : RSideTop.Y = SideTop.Y
        RSideBottom.X = -SideBottom.X : RSideBottom.Y = SideBottom.Y
        RSideDartCenter.X = -SideDartCenter.X : RSideDartCenter.Y = SideDartCenter.Y
        RSideDartPt.X = -SideDartPt.X : RSideDartPt.Y = SideDartPt.Y
        RShoulderLeft.X = -ShoulderLeft.X : RShoulderLeft.Y = ShoulderLeft.Y
        RShoulderRight.X = -ShoulderRight.X : RShoulderRight.Y = ShoulderRight.Y
        Select Case udtStyle.ArmholeType
            ' This runs after RLArmMid was copied, so only the right half takes this change.
            Case 10 : RLArmMid.X = -ShoulderPt.X + 1 : RLArmMid.Y = LArmMid.Y
        End Select

        Select Case udtStyle.WaistFit
            Case 2 : RFSideHip.X = RFSideWaist.X
            ' FHip is positive here, the mirror of the left hip at -FHip.
            Case Else : RFSideHip.X = FHip
        End Select
        RFSideHip.Y = FSideHip.Y
        RFMidHip.X = RFSideHip.X : RFMidHip.Y = RFSideHip.Y + 0.25
        ' Abs is used because the left hem sits at negative X.
        RFSideHem.X = Math.Abs(FSideHem.X) : RFSideHem.Y = FSideHem.Y
    End Sub

    ''' <summary>
    ''' Sets the left back's waist, hip and hem points, stores several of them in gdpLB globals,
    ''' then mirrors the left back about the centre-back line x = -gdBodyWidth to get the right back
    ''' points.
    ''' </summary>
    Private Sub CalculateBackLeftSidePoints()
        Dim M As Double, M1 As Double, M2 As Double, M3 As Double, M4 As Double, M5 As Double, M6 As Double, M7 As Double

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75)) : BSideWaist.Y = 0
        BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = -udtSetting.HipDepth
        BMidHip.X = BSideHip.X : BMidHip.Y = BSideHip.Y + 0.25
        CbHem.X = -gdBodyWidth : CbHem.Y = BackFinLength
        BSideHem.X = -(gdBodyWidth - BHip) : BSideHem.Y = BackFinLength
        ' These globals are stored before the hem sweep and before the straight-waist change
        ' further down, so gdpLBSideWaist keeps the hip-based waist.
        gdpLBNeckPt.X = BNeckPt.X : gdpLBNeckPt.Y = BNeckPt.Y
        gdpLBShoulderPt.X = ShoulderPt.X : gdpLBShoulderPt.Y = ShoulderPt.Y
        gdpLBArmDepth.X = BArmDepth.X : gdpLBArmDepth.Y = BArmDepth.Y
        gdpLBSideWaist.X = BSideWaist.X : gdpLBSideWaist.Y = BSideWaist.Y
        Select Case udtStyle.HemlineSweep
            ' Unlike the front, the back always measures arc plus line here, whatever the waist
            ' fit, before flaring the hem by HemFlare.
            Case 2 : M = LENGTHOFARC(BSideWaist, BMidHip, BSideHip) + LINELENGTH(BSideHip, BSideHem)
                BSideHem.X = -(gdBodyWidth - BHip - udtSetting.HemFlare) : Locate(BSideWaist, BSideHem, M, BSideHem)
        End Select

        ' Each M is a point's distance from centre back, e.g. gdBodyWidth = 20 and BNeckPt.X = -17
        ' give M1 = 3, so the mirrored neck point is -(20 + 3) = -23.
        M1 = gdBodyWidth - Math.Abs(BNeckPt.X) : M2 = gdBodyWidth - Math.Abs(ShoulderPt.X) : M3 = gdBodyWidth - Math.Abs(ArmscyeTop.X)
        M4 = gdBodyWidth - Math.Abs(UarmMid.X) : M5 = gdBodyWidth - Math.Abs(LArmMid.X) : M6 = gdBodyWidth - Math.Abs(BSideWaist.X)
        ' M7 carries a minus sign so that -(gdBodyWidth - M7) still lands on the far side:
        ' BSideHem.X = -10 gives M7 = -10 and RBSideHem.X = -30.
        M7 = -(gdBodyWidth - Math.Abs(BSideHem.X))

        RNeckPt.X = -(gdBodyWidth + M1) : RNeckPt.Y = BNeckPt.Y : RShoulderPt.X = -(gdBodyWidth + M2) : RShoulderPt.Y = ShoulderPt.Y
        ' The right arm depth comes straight from BChest rather than from BArmDepth's current X.
        RBArmDepth.X = -(gdBodyWidth + BChest) : RBArmDepth.Y = BArmDepth.Y
        ' M6 was taken before this line, so with a straight waist fit both side waists move under
        ' their arm-depth points, and otherwise only the right waist is set, from M6.
        If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X : RBSideWaist.X = RBArmDepth.X Else RBSideWaist.X = -(gdBodyWidth + M6)
        RBSideWaist.Y = BSideWaist.Y : RBSideHip.X = -(gdBodyWidth + BHip) : RBSideHip.Y = BSideHip.Y
        RBMidHip.X = RBSideHip.X : RBMidHip.Y = RBSideHip.Y + 0.25
        RBSideHem.X = -(gdBodyWidth - M7) : RBSideHem.Y = BSideHem.Y
        RArmscyeTop.X = -(gdBodyWidth + M3) : RArmscyeTop.Y = ArmscyeTop.Y
        RUarmMid.X = -(gdBodyWidth + M4) : RUarmMid.Y = UarmMid.Y
        RLArmMid.X = -(gdBodyWidth + M5) : RLArmMid.Y = LArmMid.Y

    End Sub

#End Region

End Module
