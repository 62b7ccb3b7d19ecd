' Builds the cutting-block outlines for the front and the back of a pattern whose skirt is split
' by curved arc insets, drawing each piece on its own CAD layer in its own colour. Both routines
' share the module-level point and measurement fields. Each one first fills measurements through
' the Get and Calc helpers, then derives construction points, then draws its panels: layers
' 200–204 for the front and 205–209 for the back. After that it adds seam allowances when
' udtSetting.SeamAll is positive and places separation symbols. Points prefixed with R are read
' only after CalculateFrontRightSidePoints or CalculateBackLeftSidePoints has run, because neither
' routine assigns them itself.
Imports System.Reflection

Partial Module modColorBlocks

#Region "Module variables"

    ''' <summary>
    ''' Scratch points reused for arc middles, grainline ends and text positions; each is reassigned
    ''' before the call that reads it, so no value carries from one drawing step to the next.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private BArmDepth As Point2d, BNeckPt As Point2d, CfNeckPt As Point2d, CbNeckPt As Point2d, CfHem As Point2d, CbHem As Point2d
    Private FSideHem As Point2d, BSideHem As Point2d
    Private FSideHip As Point2d, BSideHip As Point2d, FMidHip As Point2d, BMidHip As Point2d
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    ''' <summary>
    ''' SideDartAngle is zero in the blousey case; otherwise CalcAngle measures it at FUDartPoint
    ''' between SideTop and SideBottom.
    ''' </summary>
    Private SideDartAngle As Double, SideDartCenter As Point2d, SideDartPt As Point2d
    Private CfWaistPt As Point2d, SideTop As Point2d, SideBottom As Point2d
    Private BChest As Double, BSideWaist As Point2d
    ''' <summary>
    ''' Depth starts as two thirds of udtMeas.Cf, for example Cf 12 gives 8, and the blousey branch
    ''' then lowers it.
    ''' </summary>
    Private FChest As Double, Depth As Double
    Private FWaist As Double, FSideWaist As Point2d, FUDartPoint As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private P5 As Point2d
    Private P0Center As Point2d, P1Center As Point2d, P2Center As Point2d, P3Center As Point2d, P4Center As Point2d, P5Center As Point2d
    Private P0LT As Point2d
    Private P1LT As Point2d
    Private P2LT As Point2d
    Private P3LT As Point2d
    Private P4LT As Point2d
    Private P5LT As Point2d
    Private P6LT As Point2d
    Private P0LB As Point2d
    Private P1LB As Point2d
    Private P2LB As Point2d
    Private P3LB As Point2d
    Private P4LB As Point2d
    Private P0RT As Point2d
    Private P1RT As Point2d
    Private P2RT As Point2d
    Private P3RT As Point2d
    Private P4RT As Point2d
    Private P5RT As Point2d
    Private P6RT As Point2d
    Private P0RB As Point2d
    Private P1RB As Point2d
    Private P2RB As Point2d
    Private P3RB As Point2d
    Private P4RB As Point2d
    ''' <summary>
    ''' CbWaist is only an intermediate in the blousey depth calculation.
    ''' </summary>
    Private CbWaist As Double, FrontFinLength As Double, BackFinLength As Double
    Private FCenterHem As Point2d, FHip As Double, BHip As Double
    Private BustAdj As Double
    Private BWaist As Double
    Private FLDartPoint As Point2d
    Private dpLeftBDart As Point2d, dpRightBDart As Point2d, dpBShoulderDtPt As Point2d
    Private RShoulderPt As Point2d
    Private RShoulderRight As Point2d
    Private RShoulderLeft As Point2d
    ''' <summary>
    ''' R-prefixed points are the right-hand counterparts; the routines below only read them, after
    ''' the Calculate...SidePoints call has filled them.
    ''' </summary>
    Private RArmscyeTop As Point2d, RArmscyeBottom As Point2d, RFSideWaist As Point2d, RFArmDepth As Point2d
    Private RBSideWaist As Point2d, RBArmDepth As Point2d, RFUDartPoint As Point2d, RUarmMid As Point2d, RLArmMid As Point2d
    Private RSideTop As Point2d, RSideBottom As Point2d, RSideDartCenter As Point2d, RSideDartPt As Point2d
    Private RFSideHip As Point2d, RFMidHip As Point2d, RFSideHem As Point2d, RFCenterHem As Point2d
    Private RBSideHip As Point2d, RBMidHip As Point2d, RBSideHem As Point2d
    ''' <summary>
    ''' LegLength holds the length of the hip arc from FSideHip through P3RT to P0RT, which
    ''' positions the inset tips.
    ''' </summary>
    Private dBandWidth As Double, LegLength As Double, dTopLength As Double
    Private colLayerColor As Color

    ''' <summary>
    ''' Receives the status output that FindArcInt writes through its last argument.
    ''' </summary>
    Private lReturnVal As Long = 0 'Stores the result of a function call
    Private iLayerNum As Integer = -1

#End Region

    ''' <summary>
    ''' Sets the front body side first, so every helper called afterwards works on the right side,
    ''' then fills measurements by reference before any point is derived.
    ''' </summary>
    Friend Sub Arcs1StraightFront() 'Walking Lady B
        Try
            giFBodySide = modLIBGlobals.Enums.BodySide.Body_Right

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            GetCfNeckPoint(CfNeckPt)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Worked case: Cf 12 gives Depth = 12 / 3 * 2 = 8.
            Depth = udtMeas.Cf / 3# * 2#
            '===============================================================

            Select Case udtStyle.FDarts
                Case Modeling.Enums.Front_Darts.Blousey 'Blousey (Draped neckline with bust dart slashed to waistline)
                    ' Depth ends as Cb/2 − 0.625 whatever Cf is: with Depth 8 and Cb 16, CbWaist =
                    ' 8 + 1 − 8 = 1 and Depth = 8 − (1 − 0.375) = 7.375.
                    CbWaist = Depth + 1.0 - udtMeas.Cb / 2#
                    Depth = Depth - (CbWaist - 0.375)
                    SideDartAngle = 0#
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength
                    ' The armhole depth is placed udtSetting.Armdrop along the line from (−FChest,
                    ' Depth) to (−FHip, FrontFinLength), then raised half a unit.
                    Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
                    FArmDepth.Y = FArmDepth.Y + 0.5

                Case Else 'Closed waist dart
                    ' Closed-dart styles take the side dart from CalcSheathSideBustDart and raise
                    ' the armhole by twice the bust-cup adjustment instead.
                    CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2#
            End Select

            ' Publishes the armhole depth only after the branch has adjusted it, so the global
            ' holds the final value.
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Must come after FArmDepth and the dart points are final, because the right-side
            ' points read below are filled here.
            CalculateFrontRightSidePoints()

            ' P0LT, halfway between neck and shoulder, is where the shoulder splits between the
            ' upper front and the front bodice.
            Call LocateMid(NeckPt, ShoulderPt, P0LT)

            ' P0RT is the midpoint of the right side seam from hip to hem; P3RT sits a quarter
            ' unit to its left at the same height and serves as the arc's middle point.
            Call LocateMid(RFSideHip, RFSideHem, P0RT)
            P3RT.X = P0RT.X - 1 / 4
            P3RT.Y = P0RT.Y
            LegLength = LENGTHOFARC(FSideHip, P3RT, P0RT)
            ' Tip points along the arc: with LegLength 12, P1RT lies 8.04 from FSideHip and P2RT 6
            ' from it, while P1LT lies 8.04 back from P0RT, that is 3.96 from FSideHip, so the
            ' upper and lower inset tips overlap.
            LocatePtArc(FSideHip, P3RT, P0RT, LegLength * 0.67, P1RT)
            LocatePtArc(FSideHip, P3RT, P0RT, LegLength / 2, P2RT)
            LocatePtArc(P0RT, P3RT, FSideHip, LegLength * 0.67, P1LT)
            '===============================================================
            'Setup active layer
            gActiveCAD.SetLayer(-1, 200)
            gActiveCAD.SetColor(-1, colBlock1)
            'Draw Shirt cutting line
            'Draw neckline
            dpP0.X = CfNeckPt.X - 0.25
            dpP0.Y = CfNeckPt.Y
            ' The neckline arc runs through CfNeckPt between the left and right neck points.
            AddArcBP(NeckPt, CfNeckPt, RNeckPt)
            'Centerfront neckline to shoulder line
            AddLineBP(NeckPt, P0LT)
            'Centerfront shoulder to armhole
            dpP0.X = P0LT.X
            dpP0.Y = P0LT.Y - 0.25
            AddArcBP(P0LT, dpP0, RFArmDepth)
            'Right shoulderline
            DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)
            'Draw the right armhole
            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)
            'Draw grainline
            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y - 1.0
            dpP1.X = dpP0.X
            dpP1.Y = CfNeckPt.Y - 5.0
            DrawGrainline(dpP0, dpP1)
            'Draw piecename text
            dpP0.X = 1.0
            dpP0.Y = CfNeckPt.Y - 3.0
            gsPieceName = "Upper Front"
            Call DrawText(dpP0, 200)

            ' Layer 201 with colBlock2 holds the front bodice; its shoulder arc repeats the upper
            ' front's edge so the two pieces share a seam.
            gActiveCAD.SetLayer(-1, 201)
            gActiveCAD.SetColor(-1, colBlock2)
            'Draw actual bodice (panel 3)
            'Centerfront shoulder to armhole
            dpP0.X = P0LT.X
            dpP0.Y = P0LT.Y - 0.25
            AddArcBP(P0LT, dpP0, RFArmDepth)
            'Sholderline
            AddLineBP(P0LT, ShoulderPt)

            'Draw the left armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            'Draw the left sideseam
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Left-side darts here, then the same call with the R-prefixed points for the right
            ' side further down.
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            'Draw in waist and hip markings
            Select Case udtStyle.WaistFit
                Case Modeling.Enums.Waist_Fit.Etched_Waist
                    AddLineBP(FSideWaist, FSideHip)

                Case Else
                    Select Case udtStyle.HemlineSweep
                        Case Modeling.Enums.Hemline_Shape.Flared
                            AddLineBP(FSideWaist, FSideHip)

                        Case Else
                            AddArcBP(FSideWaist, FMidHip, FSideHip)

                    End Select
            End Select

            DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)

            DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)

            Select Case udtStyle.WaistFit
                Case Modeling.Enums.Waist_Fit.Etched_Waist
                    AddLineBP(RFSideWaist, RFSideHip)

                Case Else
                    Select Case udtStyle.HemlineSweep
                        Case Modeling.Enums.Hemline_Shape.Flared
                            AddLineBP(RFSideWaist, RFSideHip)

                        Case Else
                            AddArcBP(RFSideWaist, RFMidHip, RFSideHip)

                    End Select
            End Select

            'Draw the sideseam hipline
            AddLineBP(RFSideHip, P0RT)
            dpP1.X = P2RT.X
            dpP1.Y = P2RT.Y + 7.0
            AddArcBP(FSideHip, dpP1, P1RT)
            AddArcBP(P0RT, P3RT, P1RT)

            'Draw grainline (Panel 1)
            dpP0.X = CfNeckPt.X
            ' The grainline runs from one unit below the upper dart point down to Y = −3.
            dpP0.Y = FUDartPoint.Y - 1.0
            dpP1.X = dpP0.X
            dpP1.Y = -3.0
            DrawGrainline(dpP0, dpP1)
            'Draw piecename (Panel 1) text
            dpP0.X = -1.0
            dpP0.Y = FArmDepth.Y - 4.0
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 201)

            'Setup active layer
            gActiveCAD.SetLayer(-1, 202)
            gActiveCAD.SetColor(-1, colBlock3)
            'Draw skirt front (panel 2)
            AddLineBP(FSideHip, FSideHem)
            ' Flared hems get arc markings and a flared hem allowance; others get straight ones,
            ' and the allowance is only drawn when seam allowances are on.
            Select Case udtStyle.HemlineSweep
                Case Modeling.Enums.Hemline_Shape.Flared
                    DrawArcMarkings(FSideHem, CfHem, RFSideHem)
                    If (udtSetting.SeamAll > 0) Then DrawFlaredFrontHemAllowance(True, CfHem, RFSideHem, FSideHem)

                Case Else
                    DrawMarkings(FSideHem, RFSideHem)
                    If (udtSetting.SeamAll > 0) Then DrawStraightFrontHemAllowance(True, RFSideHem, FSideHem)

            End Select

            'Draw in hipline
            AddLineBP(P0RT, RFSideHem)
            dpP1.X = P2RT.X
            ' The arc middle sits seven units below P2RT unless that falls below the hem; for
            ' example, with P2RT.Y −5 and FSideHem.Y −10 it stays at −12 only if −12 ≥ −10, which
            ' fails here, so it uses −10 + 3 = −7.
            If (P2RT.Y - 7.0 < FSideHem.Y) Then
                dpP1.Y = FSideHem.Y + 3.0
            Else
                dpP1.Y = P2RT.Y - 7.0
            End If
            AddArcBP(P0RT, dpP1, P1LT)
            ' dpP2, a quarter unit along the hip arc from FSideHip, gives the second arc its
            ' shallow curve back to P1LT.
            LocatePtArc(FSideHip, P3RT, P0RT, 0.25, dpP2)
            AddArcBP(FSideHip, dpP2, P1LT)
            'Draw piecename (Panel 2) text
            dpP0.X = FSideHip.X + 1.0
            dpP0.Y = FSideHip.Y - 5.0
            gsPieceName = "Skirt Front"
            Call DrawText(dpP0, 202)

            'Setup active layer
            gActiveCAD.SetLayer(-1, 203)
            gActiveCAD.SetColor(-1, colBlock4)
            'Arc insert
            dpP1.X = P2RT.X
            dpP1.Y = P2RT.Y + 7.0
            AddArcBP(FSideHip, dpP1, P1RT)
            LocatePtArc(FSideHip, P3RT, P0RT, 0.25, dpP2)
            AddArcBP(FSideHip, dpP2, P1RT)
            'Draw grainline (Panel 3)
            dpP0.X = P2RT.X
            dpP0.Y = P2RT.Y + 1.0
            dpP1.X = dpP0.X
            dpP1.Y = FSideHip.Y - 1.0
            DrawGrainline(dpP0, dpP1)
            'Draw piecename (Panel 3) text
            dpP0.X = P2RT.X - 2.0
            dpP0.Y = P2RT.Y + 4.0
            gsPieceName = "Upper Arc Inset"
            Call DrawText(dpP0, 203)

            'Setup active layer
            gActiveCAD.SetLayer(-1, 204)
            gActiveCAD.SetColor(-1, colBlock5)
            dpP1.X = P2RT.X
            If (P2RT.Y - 7.0 < FSideHem.Y) Then
                dpP1.Y = FSideHem.Y + 3.0
            Else
                dpP1.Y = P2RT.Y - 7.0
            End If
            AddArcBP(P0RT, dpP1, P1LT)
            ' This time the quarter-unit point is measured from the P0RT end, mirroring the upper
            ' inset.
            LocatePtArc(P0RT, P3RT, FSideHip, 0.25, dpP2)
            AddArcBP(P0RT, dpP2, P1LT)

            'Draw grainline (Panel 4)
            dpP0.X = P2RT.X + 2.0
            dpP0.Y = P2RT.Y - 1.0
            dpP1.X = dpP0.X
            dpP1.Y = dpP1.Y
            ' The end point keeps the Y that the clamp above left in dpP1, so this grainline runs
            ' from one unit below P2RT to the height of that arc middle.
            DrawGrainline(dpP0, dpP1)
            'Draw piecename (Panel 4) text
            dpP0.X = P2RT.X
            dpP0.Y = P2RT.Y - 1.0
            gsPieceName = "Lower Arc Inset"
            Call DrawText(dpP0, 204)
            '==Add SA's
            If (udtSetting.SeamAll > 0) Then AddSeams(200, colBlock1, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(201, colBlock2, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(202, colBlock3, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(203, colBlock4, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(204, colBlock5, True)

            'Separation symbols
            dpP0.X = 4
            dpP0.Y = 6
            Call SeparatePieces(200, dpP0)
            dpP0.X = 0
            dpP0.Y = -20
            Call SeparatePieces(202, dpP0)
            dpP0.X = -4
            dpP0.Y = -5
            Call SeparatePieces(203, dpP0)
            dpP0.X = 6
            dpP0.Y = -10
            Call SeparatePieces(204, dpP0)
        Catch ex As Exception
            ' The method name is passed along with the exception to GeneralError.
            Dim thisMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(thisMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Has no Try/Catch, so any exception from the helpers goes straight to the caller.
    ''' </summary>
    Friend Sub Arcs1StraightBack() 'Walking Lady


        giBBodySide = modLIBGlobals.Enums.BodySide.Body_Right

        'Setup layering structure
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        GetCbNeckPoint(CbNeckPt)
        Depth = udtMeas.Cf / 3# * 2#

        Dim dpCbWaist As Point2d
        dpCbWaist.X = CbNeckPt.X
        dpCbWaist.Y = 0#

        ' X positions are measured in from −gdBodyWidth: with gdBodyWidth 10 and BChest 8,
        ' BArmDepth.X is −2, and with BHip 9, BSideWaist.X is −(10 − 8.25) = −1.75.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0#

        ' CalcBackArmDepth takes the front sideseam length from gdFSideseamLength along with the
        ' side waist and can change BArmDepth.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'Adjust Back Armhole Depth
        'Check box fot BackDarts
        If udtStyle.BDarts > 0 Then
            'BackDart Ck
            CalcBackShoulderDarts()
            dpLeftBDart.X = gdpLeftBackDt.X
            dpLeftBDart.Y = gdpLeftBackDt.Y
            '
            dpRightBDart.X = gdpRightBackDt.X
            dpRightBDart.Y = gdpRightBackDt.Y
            '
            dpBShoulderDtPt.X = gdpBShoulderDtPt.X
            dpBShoulderDtPt.Y = gdpBShoulderDtPt.Y
        Else
            Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
            LocateMid(BNeckPt, ShoulderPt, dpLeftBDart)
            LocateMid(BNeckPt, ShoulderPt, dpRightBDart)
            ' The result goes to the global gdpBShoulderDtPt and is then copied to dpBShoulderDtPt.
            Locate(dpLeftBDart, dpCbWaist, 3.0, gdpBShoulderDtPt)
            dpBShoulderDtPt.X = gdpBShoulderDtPt.X
            dpBShoulderDtPt.Y = gdpBShoulderDtPt.Y
        End If


        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        CalculateBackLeftSidePoints()

        ' P3RB is where the vertical center-back line from CbNeckPt to BackFinLength meets the arc
        ' from the dart point through a point a quarter unit inside RBArmDepth.
        dpP0.X = RBArmDepth.X + 0.25
        dpP0.Y = BArmDepth.Y
        dpP1.X = CbNeckPt.X
        dpP1.Y = BackFinLength
        FindArcInt(CbNeckPt, dpP1, dpBShoulderDtPt, dpP0, RBArmDepth, P3RB, dpP2, lReturnVal)
        ' P3LB is a quarter unit along that armhole arc from the dart point and serves as the arc
        ' middle in the drawing below.
        LocatePtArc(dpBShoulderDtPt, P3RB, RBArmDepth, 0.25, P3LB)

        ' P0RT is reassigned here as the midpoint of the back side seam from hip to hem, replacing
        ' the front routine's value.
        LocateMid(RBSideHip, RBSideHem, P0RT)

        dpP0.X = P0RT.X + 0.25
        dpP0.Y = P0RT.Y
        dpP1.X = CbNeckPt.X
        dpP1.Y = BackFinLength
        ' P0RB is the center-back intersection with the hip arc, and P0LB is a quarter unit along
        ' that arc from BSideHip.
        FindArcInt(CbNeckPt, dpP1, P0RT, dpP0, BSideHip, P0RB, dpP2, lReturnVal)
        LocatePtArc(BSideHip, dpP0, P0RT, 0.25, P0LB)

        '=================================================================
        'Setup active layer
        gActiveCAD.SetLayer(-1, 205)
        gActiveCAD.SetColor(-1, colBlock6)

        'Draw starting shape (3 Panels)
        'Panel 3 Draw the left shoulderline
        'Draw from Cb to ShoulderLine or it will G.P.

        AddLineBP(CbNeckPt, P3RB)
        AddLineBP(BNeckPt, dpLeftBDart)

        'Draw the left armhole
        If udtStyle.BDarts > 0 Then
            'Draw the second part of the left armhole from BShoulderDtPt to P3LB
            AddLineBP(dpLeftBDart, dpBShoulderDtPt)
            CircleMarking(dpBShoulderDtPt)
            AddArcBP(dpBShoulderDtPt, P3LB, P3RB)
        Else
            AddArcBP(dpLeftBDart, P3LB, P3RB)
        End If

        ' The back neck arc bows a quarter unit right of CbNeckPt toward BNeckPt.
        dpP0.X = CbNeckPt.X + 0.25
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, BNeckPt)

        'New draw piecename (Panel 9) text
        dpP0.X = CbNeckPt.X + 1.0
        dpP0.Y = CbNeckPt.Y - 1.0
        gsPieceName = "Upper Right Back"
        Call DrawText(dpP0, 205)

        'Panel 6 (stars = same as panel 3)
        'Draw the left shoulderline
        'Draw from Cb to ShoulderLine or it will F.P
        gActiveCAD.SetLayer(-1, 208)
        gActiveCAD.SetColor(-1, colBlock9)

        'Draw the left back neckline
        AddLineBP(CbNeckPt, P3RB)
        dpP0.X = CbNeckPt.X - 0.25
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, RNeckPt)

        'Draw the left shoulderline
        DrawLeftBackShoulderLine(RNeckPt, RShoulderPt)
        'Draw the armhole
        DrawBackArmhole(RNeckPt, RShoulderPt, RBArmDepth, RUarmMid, RArmscyeTop, RLArmMid)
        'Draw sideseam to RBArmdepth
        'Horizontal line to B Side point (=-gdBodyWidth)

        dpP0.X = RBArmDepth.X + 0.25
        dpP0.Y = BArmDepth.Y
        ' This arc repeats the one that bounds layer 209 below, so the pieces share the edge.
        AddArcBP(P3RB, dpP0, RBArmDepth)
        'Draw pieceName
        dpP0.X = RArmscyeTop.X + 3.0
        dpP0.Y = RArmscyeTop.Y
        gsPieceName = "Upper Left Back"
        Call DrawText(dpP0, 208)

        'Panel 4
        gActiveCAD.SetLayer(-1, 206)
        gActiveCAD.SetColor(-1, colBlock7)
        'Draw skirt back (Panel 3)
        AddLineBP(dpRightBDart, ShoulderPt)
        'Draw right armhole
        If udtStyle.BDarts > 0 Then
            AddLineBP(dpRightBDart, dpBShoulderDtPt)
            CircleMarking(dpBShoulderDtPt)
            AddArcBP(dpBShoulderDtPt, P3LB, P3RB)
        Else
            AddArcBP(dpRightBDart, P3LB, P3RB)
        End If
        ''
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        'Draw right sideseam
        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        Select Case udtStyle.WaistFit
            Case Modeling.Enums.Waist_Fit.Etched_Waist
                AddLineBP(BSideWaist, BSideHip)

            Case Else
                Select Case udtStyle.HemlineSweep
                    Case Modeling.Enums.Hemline_Shape.Flared
                        AddLineBP(BSideWaist, BSideHip)

                    Case Else
                        AddArcBP(BSideWaist, BMidHip, BSideHip)

                End Select
        End Select

        'Draw the sideseam hipline
        AddArcBP(BSideHip, P0LB, P0RB)
        'Draw right center back
        AddLineBP(P3RB, P0RB)
        'Draw piecename text
        dpP0.X = CbNeckPt.X + 2.0
        dpP0.Y = BArmDepth.Y - 3.0
        gsPieceName = "Right Back"
        Call DrawText(dpP0, 206)

        'Panel 5
        gActiveCAD.SetLayer(-1, 209)
        gActiveCAD.SetColor(-1, colBlock10)

        'Draw right center back
        AddLineBP(P3RB, P0RB)
        'Draw armhole
        dpP0.X = RBArmDepth.X + 0.25
        dpP0.Y = BArmDepth.Y
        AddArcBP(P3RB, dpP0, RBArmDepth)
        'Draw right sideseam
        DrawSheathBackSideseam(RBArmDepth, RBSideWaist)

        Select Case udtStyle.WaistFit
            Case Modeling.Enums.Waist_Fit.Etched_Waist
                AddLineBP(RBSideWaist, RBSideHip)

            Case Else
                Select Case udtStyle.HemlineSweep
                    Case Modeling.Enums.Hemline_Shape.Flared
                        AddLineBP(RBSideWaist, RBSideHip)

                    Case Else
                        AddArcBP(RBSideWaist, RBMidHip, RBSideHip)

                End Select
        End Select

        'Draw the sideseam hipline
        AddLineBP(RBSideHip, P0RT)

        'Finish back shape
        dpP0.X = P0RT.X + 0.25
        dpP0.Y = P0RT.Y
        AddArcBP(P0RB, dpP0, P0RT)    'LowerRight Arc

        'Draw piecename (Panel 5) text
        dpP0.X = RBArmDepth.X + 3.0
        dpP0.Y = BArmDepth.Y - 3.0
        gsPieceName = "Left Back"
        Call DrawText(dpP0, 209)

        'Panel 3
        'Setup active layer
        gActiveCAD.SetLayer(-1, 207)
        gActiveCAD.SetColor(-1, colBlock8)
        dpP0.X = P0RT.X + 0.25
        dpP0.Y = P0RT.Y
        AddArcBP(BSideHip, dpP0, P0RT)    'LowerLeft Arc
        AddLineBP(P0RT, RBSideHem)
        AddLineBP(BSideHip, BSideHem)


        ' Same hem choice as the front: flared arc markings or straight markings, with the
        ' allowance only when seams are on.
        Select Case udtStyle.HemlineSweep
            Case Modeling.Enums.Hemline_Shape.Flared
                DrawArcMarkings(BSideHem, CbHem, RBSideHem)
                If (udtSetting.SeamAll > 0) Then DrawFlaredBackHemAllowance(True, CbHem, BSideHem, RBSideHem)

            Case Else
                DrawMarkings(BSideHem, RBSideHem)
                If (udtSetting.SeamAll > 0) Then DrawStraightBackHemAllowance(True, BSideHem, RBSideHem)

        End Select
        'Draw piecename (Panel 7) text
        dpP0.X = -gdBodyWidth
        dpP0.Y = P0RT.Y - 1.0
        gsPieceName = "Lower Skirt Back"
        Call DrawText(dpP0, 207)

        ' Seam allowances are added per back layer, each in its own colour.
        If (udtSetting.SeamAll > 0) Then AddSeams(205, colBlock6, True)
        If (udtSetting.SeamAll > 0) Then AddSeams(206, colBlock7, True)
        If (udtSetting.SeamAll > 0) Then AddSeams(207, colBlock8, True)
        If (udtSetting.SeamAll > 0) Then AddSeams(208, colBlock9, True)
        If (udtSetting.SeamAll > 0) Then AddSeams(209, colBlock10, True)

        'Separation symbols
        dpP0.X = -15.0
        dpP0.Y = 8.0
        SeparatePieces(205, dpP0)
        dpP0.X = -20.0
        dpP0.Y = 8.0
        SeparatePieces(208, dpP0)

        dpP0.X = -15.0
        dpP0.Y = 0.0
        SeparatePieces(206, dpP0)

        dpP0.X = -20.0
        dpP0.Y = 0.0
        SeparatePieces(209, dpP0)

        dpP0.X = -15.0
        dpP0.Y = -8.0
        SeparatePieces(207, dpP0)

        ' gdBackXOffset receives the X of the last separation offset, −15.
        gdBackXOffset = dpP0.X

    End Sub

End Module
