' Draws the front and back pattern pieces for several decorative skirt styles: an inset front
' panel, a flapper flare, a stepped yoke, and a side insert. Each routine follows the same order.
' It selects a drawing layer, fills the shared module-level points from the skirt measurements,
' and computes a hemline. It then draws the waist finish chosen by udtStyle.LWaist, adds the lines
' that are specific to the style, and finishes with seam allowances, a piece label and, for some
' pieces, a call that moves the piece apart. The points are module fields shared by every routine,
' so each routine recomputes them before using them.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports System.Drawing
Imports System.Data.SqlServerCe

Partial Module modDecoSkirts
    '************************************************************************************************
    '   Module modDecoSkirts
    '
    '   Purpose: Calculates Variations for Various Categories of Skirts for
    '               Front, Back and Sides
    '
    '************************************************************************************************
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d

    ''' <summary>
    ''' Reference points of the skirt block, filled by GetSkirtDimensions and the hemline routines.
    ''' X runs from the front center at 0 toward a negative side seam, and Y decreases going down
    ''' toward the hem.
    ''' </summary>
    Dim BSideWaist As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    Dim BSideHip As Point2d
    Dim FSideHip As Point2d
    Dim FSideHem As Point2d
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FHip As Double
    Dim BHip As Double

    Dim FCenterHem As Point2d
    Dim SideBackHem As Point2d
    Dim FSidePivot As Point2d
    Dim BSidePivot As Point2d
    Dim CfHem As Point2d
    Dim CbHem As Point2d
    Dim BSideHem As Point2d
    Dim LDart1 As Point2d
    Dim RDart1 As Point2d
    Dim DartPt1 As Point2d
    Dim LDart2 As Point2d
    Dim RDart2 As Point2d
    Dim DartPt2 As Point2d
    Dim LDart3 As Point2d
    Dim RDart3 As Point2d
    Dim dPointWidth As Double
    Dim dPointHeight As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim LegLength As Double
    Dim dAngle As Double
    Dim LeftBot As Point2d
    Dim dYokeDepth As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
    Dim P6 As Point2d
    Dim P7 As Point2d
    Dim P8 As Point2d
    ''' <summary>
    ''' Left, right and center step points. The stepped yoke routines build a staircase edge from
    ''' P0R to P3R, and the other routines reuse P0R as a panel or insert corner.
    ''' </summary>
    Dim P0Center As Point2d
    Dim P1Center As Point2d
    Dim P2Center As Point2d
    Dim P3Center As Point2d
    Dim P4Center As Point2d
    Dim P5Center As Point2d
    Dim P0L As Point2d
    Dim P1L As Point2d
    Dim P2L As Point2d
    Dim P3L As Point2d
    Dim P4L As Point2d
    Dim P5L As Point2d
    Dim P0R As Point2d
    Dim P1R As Point2d
    Dim P2R As Point2d
    Dim P3R As Point2d
    Dim P4R As Point2d
    Dim P5R As Point2d

    Dim FCwd As Double
    Dim BCwd As Double
    Dim FDart As Double
    Dim BDart As Double
    ''' <summary>
    ''' Starts at -1 and is overwritten by every GetLayer call together with colLayerColor before
    ''' anything is drawn.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As Drawing.Color
    Dim CenterPt0 As Point2d
    Dim CenterPt1 As Point2d
    Dim CenterHemPt0 As Point2d

    Dim SidePt0 As Point2d
    Dim SidePt1 As Point2d
    Dim SidePt2 As Point2d
    Dim SideHemPt0 As Point2d
    Dim SideHemPt1 As Point2d


    Dim CfYokePt As Point2d
    Dim SsYokePt As Point2d
    Dim CfYokeHemPt As Point2d
    Dim CbYokePt As Point2d
    Dim CbYokeHemPt As Point2d

    ''' <summary>
    ''' Finished lengths from GetSkirtFinLength, used as the Y of the straight hem in the stepped
    ''' yoke pieces.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double

    ''' <summary>
    ''' Draws a front skirt split at yoke depth. The upper part runs from the center front to the
    ''' side. Below the yoke a separate inset panel (piece 111) extends past the center front, and
    ''' it is drawn on its own layer and then moved apart from the front (piece 108).
    ''' </summary>
    Friend Sub DecoFrontInsetPanelSkirtFront()

        '******************************************************************************
        ' Call calculations.
        'Varies with style sheet. Only for test now.

        'Front Gore Style Sheet
        '******************************************************************************
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            ' Every point used below comes from here or from CalcFrontSkirtHemline, so these two
            ' calls must come before any drawing.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            GetHip(FHip, BHip)


            ' LWaist 2, 3, 5 and 12 draw a casing and 8 draws elastic darts. Any other value draws
            ' one to three darts from NumFWaistDarts, or a plain waist line when the count is
            ' outside 1 to 3.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 8 'elastic
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    If udtStyle.NumFWaistDarts = 1 Then
                        Call DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        Call DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        Call DrawThreeFrontSkirtDarts()
                    Else
                        Call AddLineBP(CfWaistPt, FSideWaist)
                    End If
            End Select


            ' Sets how far the inset panel extends beyond the center front. For example, FHip = 20
            ' gives (20 / 2) * 1.5 = 15.
            Dim dPanelDistance As Double = (FHip / 2) * 1.5
            ' The yoke line sits LYokeDepth below the center front waist, because Y decreases
            ' downward.
            CfYokePt.X = CfWaistPt.X
            CfYokePt.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            Call DrawCF(CfWaistPt, CfYokePt)
            ' The panel's side corner lies half the front hip toward the side seam. It drops
            ' straight to the hem at FCenterHem, so with FHip = 20 it sits 10 units from the
            ' center front.
            SsYokePt.X = CfYokePt.X - (FHip / 2)
            SsYokePt.Y = CfYokePt.Y
            FCenterHem.X = SsYokePt.X
            FCenterHem.Y = CfHem.Y
            AddLineBP(CfYokePt, SsYokePt)
            AddLineBP(SsYokePt, FCenterHem)


            ' The side curve is an arc from the side waist through a point 0.25 above the side hip
            ' at the same X, ending at the side hip.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, FMidHip, FSideHip)
            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)
            AddLineBP(FCenterHem, FSideHem)

            ' Hem and center seam allowances are drawn only when a positive overall seam width is
            ' set.
            If udtSetting.SeamAll > 0 Then
                Call DrawStraightFrontHemAllowance(False, FCenterHem, FSideHem)
                DrawVerticalCenterSeams(CfWaistPt, udtSetting.SeamAll, True, 1)
                DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 1)
            End If


            '********************************
            ' YOKE FRONT ********************
            '********************************
            GetLayer(iLayerNum, colLayerColor, 3)

            ' P0R is placed dPanelDistance on the far side of the center front. With FHip = 20 the
            ' panel spans from 10 on the side to 15 beyond the center, so it is 25 wide.
            P0R.X = CfYokePt.X + dPanelDistance
            P0R.Y = CfYokePt.Y
            ' CfHem is moved over to the panel's outer edge, so the hemline and markings below run
            ' from FCenterHem to that edge instead of to the center front.
            CfHem.X = P0R.X
            DrawMarkings(P0R, CfHem)
            AddLineBP(SsYokePt, P0R)
            AddLineBP(SsYokePt, FCenterHem)
            DrawHemline(FCenterHem, CfHem)
            If udtSetting.SeamAll > 0 Then
                DrawVerticalCenterSeams(P0R, udtSetting.SeamAll, True, 1)
                Call DrawStraightFrontHemAllowance(False, CfHem, FCenterHem)
            End If

            ' Seam allowances are generated separately for the front (108) and the inset panel
            ' (111), using each piece's own color.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront, True)

            ' The piece name is placed in gsPieceName just before each label call, because that
            ' call receives only a position and a piece number.
            dpP0.X = (-6)
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            dpP0.X = (-3)
            dpP0.Y = CfYokePt.Y - 2
            gsPieceName = "Skirt Front Inset Panel"
            Call DrawText(dpP0, 111)


            ' The inset panel (111) is shifted by (5, -5) so it does not overlap the front piece.
            dpP0.X = 5
            dpP0.Y = (-5)
            Call SeparatePieces(111, dpP0)


        Catch ex As Exception
            ' Errors are reported under this routine's name through GeneralError rather than
            ' passed to the caller.
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws a flapper front whose side seam flares 6 units outward from the side hip. The side hem
    ''' is lowered by the front hem depth below the center hem, and a curved waist line is added.
    ''' </summary>
    Friend Sub DecoFlapperSkirtFront()

        '******************************************************************************
        ' Call calculations.
        'Varies with style sheet. Only for test now.

        'Front Gore Style Sheet
        '******************************************************************************
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)


            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 8 'elastic
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    If udtStyle.NumFWaistDarts = 1 Then
                        Call DrawOneFrontSkirtDart()

                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        Call DrawTwoFrontSkirtDarts()

                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        Call DrawThreeFrontSkirtDarts()

                    Else
                        Call AddLineBP(CfWaistPt, FSideWaist)

                    End If
            End Select

            ' FSideHip.X - 6 moves outward, away from the center front, because the side seam lies
            ' at negative X.
            P0.X = FSideHip.X - 6
            P0.Y = FSideHip.Y
            FSideHem.X = P0.X
            ' The flared side hem drops FrontHemDepth below the center hem level. For example, a
            ' center hem at Y = -25 with a depth of 2 gives Y = -27.
            FSideHem.Y = CfHem.Y - udtSetting.FrontHemDepth
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, FMidHip, FSideHip)
            FilledRectangleMarking(FSideHip)


            ' A three-point arc from the center front waist through a point 1 unit toward the
            ' side, ending at the side waist, curves the waistline. It is drawn in addition to
            ' whatever the waist Select drew.
            dpP0.X = CfWaistPt.X - 1
            dpP0.Y = CfWaistPt.Y
            AddArcBP(CfWaistPt, dpP0, FSideWaist)


            AddLineBP(P0, FSideHip)
            AddLineBP(P0, FSideHem)
            ' The hem runs level from the center front hem to a corner under the side hip, then
            ' slants down to the lowered side hem at the flare.
            dpP0.X = FSideHip.X
            dpP0.Y = CfHem.Y
            AddLineBP(FSideHem, dpP0)
            AddLineBP(CfHem, dpP0)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = (-6)
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of the flapper front. The side is at greater X than the center back, so the
    ''' 6-unit flare is added instead of subtracted. This routine has no Try block, so exceptions
    ''' reach the caller.
    ''' </summary>
    Friend Sub DecoFlapperSkirtBack()



        ' Layer 2 holds the back pieces, and layer 1 holds the fronts.
        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, _
BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12 'Casing
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 8 'elastic
                DrawElasticBackSkirtDarts(BSideWaist)

            Case Else

                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        Call DrawOneBackSkirtDart()
                    Case 2
                        Call DrawTwoBackSkirtDarts()
                    Case 3
                        Call DrawThreeBackSkirtDarts()

                    Case Else
                        Call AddLineBP(CbWaistPt, BSideWaist)
                End Select

        End Select

        ' The flare point lies 6 units beyond the back side hip, and BSideHem drops straight below
        ' it.
        P0.X = (BSideHip.X + 6)
        P0.Y = BSideHip.Y
        BSideHem.X = P0.X
        ' The back side hem is also lowered by udtSetting.FrontHemDepth, the same setting used on
        ' the front.
        BSideHem.Y = CbHem.Y - udtSetting.FrontHemDepth

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, BMidHip, BSideHip)
        FilledRectangleMarking(BSideHip)
        AddLineBP(P0, BSideHip)
        AddLineBP(P0, BSideHem)


        dpP0.X = BSideHip.X
        dpP0.Y = CbHem.Y
        AddLineBP(BSideHem, dpP0)
        AddLineBP(CbHem, dpP0)

        ' Seam allowances for the back piece are drawn only when the overall seam width is
        ' positive.
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)


        ' The back piece is offset horizontally by FSideHip.X - 10 and not shifted vertically.
        dpP0.X = FSideHip.X - 10
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a front yoke (piece 131, layer 9) and a skirt front (piece 108, layer 1) that meet
    ''' along a three-step staircase edge. The staircase is drawn once on each layer so both pieces
    ''' carry the shared seam.
    ''' </summary>
    Friend Sub DecoSteppedSkirtYokeFront()

        '******************************************************************************
        ' Call calculations.
        'Varies with style sheet. Only for test now.

        'Front Gore Style Sheet
        '******************************************************************************

        Try
            GetLayer(iLayerNum, colLayerColor, 9)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            GetSkirtYokeFrontHemline(CfWaistPt, FSideHip, CfYokePt, SsYokePt)
            ' Only the front finished length is requested here, and the other outputs receive the
            ' literal 0.
            GetSkirtFinLength(FrontFinLength, 0, 0, 0)


            Dim dPanelDistance As Double

            GetHip(FHip, BHip)
            ' Each stair step is a quarter of the front hip. For example, FHip = 20 gives steps 5
            ' wide and 5 tall.
            dPanelDistance = FHip / 4


            '************************************
            'Front Skirt  ***********************
            '*************************************
            CfHem.X = 0
            ' The skirt hem is a straight line at the finished length, from X = 0 to directly
            ' below the side hip.
            CfHem.Y = FrontFinLength
            FSideHem.X = FSideHip.X
            FSideHem.Y = FrontFinLength

            ' Only the LWaist values listed below draw a waist finish. Any other value, such as 7
            ' or 9, leaves the waist undrawn in this routine.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case 8 'elastic
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                Case 1, 4, 6, 10, 11
                    If udtStyle.NumFWaistDarts = 1 Then
                        Call DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        Call DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        Call DrawThreeFrontSkirtDarts()
                    Else
                        Call AddLineBP(CfWaistPt, FSideWaist)
                    End If
            End Select


            DrawYokeSideseamFront(CfWaistPt, CfYokePt, FSideWaist, FSideHip, SsYokePt, DartPt1)

            '***************************************************
            ' YOKE FRONT *************
            '***************************************************
            P0R.X = CfYokePt.X
            ' Tracing the stair with d = 5: P0R starts 15 below the yoke point at the center
            ' front. Each step moves d toward the side and d up, so P3R lands at yoke level, 15
            ' toward the side, before joining SsYokePt.
            P0R.Y = CfYokePt.Y - (dPanelDistance * 3)
            P0L.X = CfYokePt.X - dPanelDistance
            P0L.Y = P0R.Y
            P1R.X = P0L.X
            P1R.Y = P0R.Y + dPanelDistance
            P1L.X = (P1R.X - dPanelDistance)
            P1L.Y = P1R.Y
            P2R.X = P1L.X
            P2R.Y = P1L.Y + dPanelDistance
            P2L.X = P1L.X - dPanelDistance
            P2L.Y = P2R.Y
            P3R.X = P2L.X
            P3R.Y = P2L.Y + dPanelDistance
            ' The yoke's center front runs from the waist down to P0R, the lowest point of the
            ' staircase.
            SkirtYokeFrontSeams(CfWaistPt, P0R, iLayerNum, colLayerColor)

            AddLineBP(P0R, P0L)
            AddLineBP(P0L, P1R)
            AddLineBP(P1R, P1L)

            AddLineBP(P1L, P2R)
            AddLineBP(P2R, P2L)
            AddLineBP(P2L, P3R)
            AddLineBP(P3R, SsYokePt)


            If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(P0R, udtSetting.SeamAll, False, 1)

            ' Switching to layer 1 before redrawing the same stair segments gives the skirt front
            ' a copy of the seam on its own layer.
            GetLayer(iLayerNum, colLayerColor, 1)
            SkirtFrontSeams(P0R, CfHem)
            AddLineBP(P0R, P0L)
            AddLineBP(P0L, P1R)
            AddLineBP(P1R, P1L)

            AddLineBP(P1L, P2R)
            AddLineBP(P2R, P2L)
            AddLineBP(P2L, P3R)
            AddLineBP(P3R, SsYokePt)
            AddLineBP(FSideHip, FSideHem)
            RectangleMarking(FSideHip)
            Call SkirtFrontHemShapes(CfHem, FSideHem)


            ' The same center seam helper is called with True for the skirt and False for the yoke
            ' above.
            If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(P0R, udtSetting.SeamAll, True, 1)

            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Yoke Front"
            Call DrawStyleText(dpP0, 131)

            dpP0.X = -4
            dpP0.Y = P0R.Y - 2
            gsPieceName = "Skirt Front"
            Call DrawText(dpP0, 108)

            dpP0.X = 0
            dpP0.Y = -6
            SeparatePieces(108, dpP0)

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the stepped yoke, using layer 10 for the yoke (piece 132) and layer 2
    ''' for the skirt back (piece 112). Steps are a quarter of the back hip, and the staircase
    ''' advances toward greater X because the side lies that way.
    ''' </summary>
    Friend Sub DecoSteppedSkirtYokeBack()

        GetLayer(iLayerNum, colLayerColor, 10)

        '   Yoke Back 
        '**************************************************************************
        'Varies with style sheet. Only for test now.  Back Gore Style Sheet
        '************************************************************************
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        GetSkirtYokeBackHemline(CbWaistPt, BSideHip, CbYokePt, SsYokePt)
        GetSkirtFinLength(0, BackFinLength, 0, 0)

        Dim dPanelDistance As Double


        GetHip(FHip, BHip)
        dPanelDistance = BHip / 4


        ' The back skirt's center hem sits at X = -gdBodyWidth, and the hem runs straight across
        ' at the back finished length.
        CbHem.X = (-gdBodyWidth)
        CbHem.Y = BackFinLength
        BSideHem.X = BSideHip.X
        BSideHem.Y = BackFinLength

        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12 'Casing
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 8 'elastic
                DrawElasticBackSkirtDarts(BSideWaist)


            ' LWaist 4 is handled separately below, and values not listed here or in the other
            ' cases draw no waist finish.
            Case 1, 6, 7, 10, 11
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        Call DrawOneBackSkirtDart()

                    Case 2
                        Call DrawTwoBackSkirtDarts()


                    Case 3
                        Call DrawThreeBackSkirtDarts()

                    Case Else

                        Call AddLineBP(CbWaistPt, BSideWaist)
                End Select

            ' For a shirred waist, the arc passes through a point BCwd toward the side and 0.01
            ' below the center back waist. This gives a nearly level curve whose length is stored
            ' in gdBWaistLength.
            Case 4 'Shirred
                dpP0.X = CbWaistPt.X + BCwd
                dpP0.Y = CbWaistPt.Y - 0.01
                AddArcBP(CbWaistPt, dpP0, BSideWaist)
                ' The measured arc length replaces gdBWaistLength for later use by other code.
                gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)


        End Select


        DrawYokeSideseamBack(CbWaistPt, CbYokePt, BSideWaist, BSideHip, SsYokePt, DartPt1)


        '**********************************************************************************
        ' Defines measurements for the Yoke back here. So I can use them for the Skirt
        ' back
        '**********************************************************************************

        P0R.X = CbYokePt.X
        ' Same staircase as the front with d = BHip / 4, but X increases at each step. With BHip =
        ' 20, P3R ends 15 to the right of CbYokePt at yoke level.
        P0R.Y = CbYokePt.Y - (dPanelDistance * 3)
        P0L.X = CbYokePt.X + dPanelDistance
        P0L.Y = P0R.Y
        P1R.X = P0L.X
        P1R.Y = P0R.Y + dPanelDistance
        P1L.X = P1R.X + dPanelDistance
        P1L.Y = P1R.Y
        P2R.X = P1L.X
        P2R.Y = P1L.Y + dPanelDistance
        P2L.X = P1L.X + dPanelDistance
        P2L.Y = P2R.Y
        P3R.X = P2L.X
        P3R.Y = P2L.Y + dPanelDistance


        SkirtYokeBackSeams(CbWaistPt, P0R, iLayerNum, colLayerColor)
        AddLineBP(P0R, P0L)
        AddLineBP(P0L, P1R)
        AddLineBP(P1R, P1L)

        AddLineBP(P1L, P2R)
        AddLineBP(P2R, P2L)
        AddLineBP(P2L, P3R)
        AddLineBP(P3R, SsYokePt)

        ' Layer 2 receives a second copy of the stair edge so the skirt back shares the seam with
        ' the yoke.
        GetLayer(iLayerNum, colLayerColor, 2)
        SkirtBackSeams(P0R, CbHem)
        AddLineBP(P0R, P0L)
        AddLineBP(P0L, P1R)
        AddLineBP(P1R, P1L)

        AddLineBP(P1L, P2R)
        AddLineBP(P2R, P2L)
        AddLineBP(P2L, P3R)
        AddLineBP(P3R, SsYokePt)
        AddLineBP(BSideHip, BSideHem)
        RectangleMarking(BSideHip)
        Call SkirtBackHemShapes(CbHem, BSideHem)


        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Yoke Back"
        Call DrawText(dpP0, 132)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = P0R.Y - 2
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)
        ' The yoke is shifted left by the front hip width.
        dpP0.X = (-FHip)
        dpP0.Y = 0
        SeparatePieces(132, dpP0)
        ' dpP0.X still holds -FHip, so the skirt back moves the same distance left and 6 down.
        dpP0.Y = (-6)
        SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a front skirt whose side section becomes a separate insert. The front ends at a
    ''' vertical line one third of the hip inside the side seam, and the insert outline is drawn
    ''' last by SidePanelInsert.
    ''' </summary>
    Friend Sub DecoSideInsertSkirtFront()
        ' Sets the shared component flag to 5 before drawing. The flag is not read in this
        ' routine.
        giComponentFlag = 5


        '******************************************************************************
        ' Call calculations.
        'Varies with style sheet. Only for test now.

        'Front Gore Style Sheet
        '******************************************************************************
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)


            SkirtFrontSeams(CfWaistPt, CfHem)

            GetHip(FHip, BHip)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25


            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case 8 'elastic
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                Case Else
                    If udtStyle.NumFWaistDarts = 1 Then
                        Call DrawOneFrontSkirtDart()


                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        Call DrawTwoFrontSkirtDarts()

                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        Call DrawThreeFrontSkirtDarts()

                    Else
                        Call AddLineBP(CfWaistPt, FSideWaist)

                    End If
            End Select

            AddArcBP(FSideWaist, FMidHip, FSideHip)
            FilledRectangleMarking(FSideHip)

            ' PanelStyle 3 makes the insert edge leave the side hip horizontally. Style 2 curves
            ' it down to a point 3 below the hip, and any other value draws a straight diagonal to
            ' that point.
            Select Case udtStyle.PanelStyle
                Case 3
                    ' The insert edge sits one third of the front hip toward the center front. For
                    ' example, FHip = 18 puts it 6 units from the side hip.
                    P0R.X = FSideHip.X + (FHip / 3)
                    P0R.Y = FSideHip.Y
                    CenterPt0.X = P0R.X
                    CenterPt0.Y = FSideHem.Y
                    AddLineBP(FSideHip, P0R)
                    AddLineBP(P0R, CenterPt0)
                Case 2
                    ' The arc's middle point is 0.25 inward at hip level, so the edge bends gently
                    ' before reaching the corner 3 below the hip.
                    P0R.X = FSideHip.X + (FHip / 3)
                    P0R.Y = FSideHip.Y - 3
                    CenterPt0.X = P0R.X
                    CenterPt0.Y = FSideHem.Y
                    dpP0.X = FSideHip.X + 0.25
                    dpP0.Y = FSideHip.Y
                    AddArcBP(FSideHip, dpP0, P0R)
                    AddLineBP(P0R, CenterPt0)
                Case Else
                    P0R.X = FSideHip.X + (FHip / 3)
                    P0R.Y = FSideHip.Y - 3
                    CenterPt0.X = P0R.X
                    CenterPt0.Y = FSideHem.Y
                    AddLineBP(FSideHip, P0R)
                    AddLineBP(P0R, CenterPt0)
            End Select
            CircleMarking(P0R)
            ' The front hem stops at the insert edge (CenterPt0), not at the side seam.
            Call SkirtFrontHemShapes(CfHem, CenterPt0)


            ' Seam allowances for the front are added before the insert piece is drawn.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            dpP0.X = (-6)
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            'The design for the side insert section of the skirt is going 
            'to be a separate piece

            SidePanelInsert(FSideHip, FSideHem)

            '*****************************************************************************
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

End Module
