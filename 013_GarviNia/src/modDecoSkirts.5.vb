' Drafts decorative yoked and paneled skirt pattern pieces, front and back, as one drawing routine
' per style. Each routine first fills the shared measurement points through GetSkirtDimensions,
' the hemline calculation and GetHip. It then derives construction points, draws lines, arcs and
' markings in groups, each group preceded by GetLayer. Pieces are then finished by number: the
' same piece number links the AddSeams, DrawText or DrawStyleText and SeparatePieces calls.
' Scratch points such as dpP0 and LegLength, and the text in gsPieceName, are module-wide and are
' reassigned before every use.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports System.Math
Imports Microsoft.VisualBasic.ControlChars

Partial Module modDecoSkirts

    ''' <summary>
    ''' Builds a front split by a seam chain P0Center, P1Center, P2Center into center and side
    ''' panels, labelled as pieces 108 to 111 and 114.
    ''' </summary>
    Friend Sub DecoStainedGlassTwoSkirtFront()
        'CREATE THREE PART SKIRT FRONT WITH DARTS

        Try
            ' Every point read below is filled by these four calls, so they must run before any
            ' geometry.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            CalcOneFrontSkirtXDartPoints(DartPt1, RDart1, FSideWaist)
            GetHip(FHip, BHip)
            ' Half the front center width, used as the reach of both construction lines below.
            Dim FWaistFH As Double = FCwd / 2
            CfYokePt.X = DartPt1.X
            CfYokePt.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            ' CfYokePt and DartPt1 end at the same point, e.g. CfWaistPt.Y 0 and LYokeDepth 4 put
            ' both at Y -4.
            DartPt1.Y = CfWaistPt.Y - udtSetting.LYokeDepth

            ' The center hem point sits half a unit in X from the dart point, at hem height.
            FCenterHem.X = DartPt1.X + 1 / 2
            FCenterHem.Y = CfHem.Y
            FMidHip.X = FSideHip.X
            ' Offsetting the middle point by a quarter in Y gives the hip arc a third point
            ' distinct from FSideHip.
            FMidHip.Y = FSideHip.Y + 1 / 4
            LocateMidArc(FSideHip, FMidHip, FSideWaist, P0)
            LegLength = LENGTHOFARC(FSideHip, FMidHip, FSideWaist)
            ' P1 is a quarter past half the arc length, e.g. an arc of 8 puts it at 4.25 along the
            ' arc.
            LocatePtArc(FSideHip, FMidHip, FSideWaist, LegLength / 2 + 1 / 4, P1)
            Locate(CfWaistPt, DartPt1, FWaistFH, P0R)
            Locate(DartPt1, CfWaistPt, FWaistFH, P0L)
            LinePt(CfWaistPt, P0R, FWaistFH, gdRAngle, P0R)
            LinePt(DartPt1, P0L, FWaistFH, -gdRAngle, P0L)
            Locate(P0L, P0R, -5, P0L)

            Locate(DartPt1, FCenterHem, FWaistFH, P1R)
            Locate(FCenterHem, DartPt1, FWaistFH, P1L)
            LinePt(DartPt1, P1R, FWaistFH, gdRAngle, P1R)
            LinePt(FCenterHem, P1L, FWaistFH, -gdRAngle, P1L)
            Locate(P1R, P1L, -5, P1R)
            Locate(P1L, P1R, -1, P1L)
            ' The center seam points are crossings: P0Center of the CF line with the P0 line,
            ' P1Center of the two construction lines, and P2Center of the P1 line with the hem
            ' line.
            FindInt(CfHem, CfWaistPt, P0L, P0R, P0Center)
            FindInt(P0R, P0L, P1L, P1R, P1Center)
            FindInt(P1R, P1L, CfHem, FCenterHem, P2Center)
            ' LegLength is reused as scratch, so P2R sits one third from DartPt1 toward the hem,
            ' e.g. 18 long gives 6.
            LegLength = LINELENGTH(DartPt1, FCenterHem)
            Locate(DartPt1, FCenterHem, LegLength / 3, P2R)
            LegLength = LINELENGTH(FSideHem, FSideHip)
            Locate(FSideHem, FSideHip, LegLength / 3, P2L)

            'WAIST CURVE
            GetLayer(iLayerNum, colLayerColor, 7)
            dpP0.X = FSideWaist.X + 1 / 4
            dpP0.Y = FSideWaist.Y
            ' dpP0, a quarter right of FSideWaist, only serves as the middle point of the waist
            ' arc.
            AddArcBP(RDart1, dpP0, FSideWaist)
            ' The arc length is kept in the shared gdFWaistLength so code after this routine can
            ' read it.
            gdFWaistLength = LENGTHOFARC(RDart1, dpP0, FSideWaist)
            AddLineBP(RDart1, DartPt1)
            CircleMarking(DartPt1)    'RIGHT DART PT

            ''FRONT SIDE SEAM
            AddArcBP(P0, P1, FSideWaist)
            AddLineBP(P0, DartPt1)

            ''DRAW CENTER PATTERN PIECE
            GetLayer(iLayerNum, colLayerColor, 5)
            AddLineBP(P0, DartPt1)
            CircleMarking(DartPt1)    'RIGHT DART PT

            AddArcBP(P0, FMidHip, FSideHip)

            ''DRAW SIDE HIP AND HEM
            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, P2L)
            AddLineBP(DartPt1, P2R)
            AddLineBP(P2R, P2L)
            ''DRAW FLARE GUIDELINE
            GetLayer(iLayerNum, colLayerColor, 6)
            AddLineBP(P2L, FSideHem)
            AddLineBP(P2R, P2L)
            AddLineBP(P2R, FCenterHem)
            AddLineBP(FCenterHem, FSideHem)
            GetLayer(iLayerNum, colLayerColor, 1)

            ''DRAW CF SEAM LINE
            SkirtYokeFrontSeams(CfWaistPt, P0Center, iLayerNum, colLayerColor)
            AddLineBP(CfWaistPt, DartPt1)
            CircleMarking(DartPt1)
            AddLineBP(DartPt1, CfYokePt)
            AddLineBP(CfYokePt, DartPt1)
            AddLineBP(DartPt1, FCenterHem)
            AddLineBP(P2Center, FCenterHem)
            AddLineBP(P0Center, P1Center)
            AddLineBP(P1Center, P2Center)
            RectangleMarking(P1Center)

            ' Seam allowance marks are drawn only for a positive SeamAll, set that distance above
            ' CF waist, e.g. 0.625.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                DrawHorzCenterSeams(dpP0, udtSetting.SeamAll, False)
            End If

            GetLayer(iLayerNum, colLayerColor, 3)
            SkirtYokeFrontSeams(P0Center, CfHem, iLayerNum, colLayerColor)

            ''DRAW LOWER FLARED PIECE
            AddLineBP(P0Center, P1Center)
            RectangleMarking(P1Center)
            AddLineBP(P1Center, P2Center)
            AddLineBP(CfHem, P2Center)

            If udtSetting.SeamAll > 0 Then
                dpP0.X = P0Center.X
                dpP0.Y = P0Center.Y + udtSetting.SeamAll
                DrawHorzCenterSeams(dpP0, udtSetting.SeamAll, False)
            End If

            ''ADD SEAM LINES
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(110, colLSSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(114, colLSSBack, True)


            ''PLACE PIECE NAMES
            dpP0.X = P1Center.X + 1 / 2
            dpP0.Y = P1Center.Y - 1
            gsPieceName = "Center Front Panel"
            DrawStyleText(dpP0, 111)
            dpP0.X = DartPt1.X + 1 / 2
            dpP0.Y = DartPt1.Y
            gsPieceName = "Middle Center Front Panel"
            DrawText(dpP0, 108)
            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Upper Front Side Panel"
            DrawText(dpP0, 109)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHip.Y
            gsPieceName = "Middle Front Side Panel"
            DrawText(dpP0, 110)
            dpP0.X = P2L.X + 1
            dpP0.Y = P2L.Y - 1
            gsPieceName = "Lower Front Side Panel"
            DrawText(dpP0, 114)

            'GROUP AND SEPARATE PIECES SO PRINTING MATRIX WORKS
            dpP0.X = 4
            dpP0.Y = 0
            SeparatePieces(108, dpP0)
            dpP0.X = 7
            dpP0.Y = 0
            SeparatePieces(111, dpP0)
            dpP0.X = 1
            dpP0.Y = 2
            SeparatePieces(109, dpP0)
            dpP0.X = 1
            dpP0.Y = -2
            SeparatePieces(114, dpP0)

        Catch exc As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, exc)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a flared front with a yoke at half the yoke depth, as pieces 108 and 109.
    ''' </summary>
    Friend Sub DecoFlaredHipYokeFront()
        'DRAWS A SKIRT FRONT WITH FULL FLARE

        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            GetHip(FHip, BHip)
            Dim CfWaistSH As Point2d, CfLegWidth As Point2d
            Dim CfWaistDart As Point2d, CfSSWaist As Point2d
            Dim CfSSHip As Point2d, CfHemDart As Point2d
            ' Half the yoke depth, e.g. LYokeDepth 6 gives 3.
            Dim dLHN As Double = udtSetting.LYokeDepth / 2

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4

            ' FSideWaist is both input and output here, so the side waist is moved along the hip
            ' arc by dLHN and all later uses see the moved point.
            LocatePtArc(FSideWaist, FMidHip, FSideHip, dLHN, FSideWaist)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dLHN
            ' gdFYokeLength is the straight distance from the CF point dLHN below the waist to the
            ' moved side waist.
            gdFYokeLength = LINELENGTH(dpP0, FSideWaist)
            ' Negating X mirrors these side points to the opposite side of X = 0.
            CfWaistSH.X = -FSideWaist.X
            CfWaistSH.Y = FSideWaist.Y
            CfSSHip.X = -FSideHip.X
            CfSSHip.Y = FSideHip.Y
            CfLegWidth.X = -FSideHem.X
            CfLegWidth.Y = FSideHem.Y
            ' FHip is refreshed by the GetHip call above. A quarter of it sets the hem dart
            ' offset, e.g. FHip 10 gives 2.5.
            CfHemDart.X = CfLegWidth.X - FHip / 4
            CfHemDart.Y = FSideHem.Y
            ' CfSSWaist takes the hem dart X but the hip height, so the line to CfHemDart is
            ' vertical.
            CfSSWaist.X = CfHemDart.X
            CfSSWaist.Y = FSideHip.Y

            'DRAW FRONT SIDE SEAM LINE
            GetLayer(iLayerNum, colLayerColor, 7)
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfSSWaist.Y
            dpP1.X = CfWaistPt.X
            dpP1.Y = CfHemDart.Y
            DrawCF(dpP0, dpP1)
            AddLineBP(FSideHip, CfSSWaist)
            AddLineBP(CfHemDart, CfSSWaist)
            RectangleMarking(CfSSWaist)
            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)
            AddLineBP(FSideHem, CfHemDart)

            'DRAW HIP, HEM AND WAIST CURVES
            GetLayer(iLayerNum, colLayerColor, 1)
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dLHN
            dpP1.X = CfWaistPt.X
            dpP1.Y = CfSSWaist.Y
            DrawCF(dpP0, dpP1)
            AddArcBP(FSideWaist, FMidHip, FSideHip)
            AddLineBP(FSideWaist, CfWaistSH)
            AddLineBP(FSideHip, CfSSWaist)
            RectangleMarking(CfSSWaist)
            AddLineBP(CfHemDart, CfSSWaist)

            'DRAW FLARE GUIDELINE
            dAngle = DEG2RAD(20)
            LegLength = LINELENGTH(CfWaistSH, CfLegWidth)
            ' The guideline end is turned 20 degrees about CfWaistSH at its own length,
            ' overwriting CfLegWidth.
            LinePt(CfWaistSH, CfLegWidth, LegLength, dAngle, CfLegWidth)
            AddLineBP(CfWaistSH, CfLegWidth)
            ' CfSSHip is recomputed along the turned guideline at half the hip depth, e.g.
            ' HipDepth 8 gives 4, replacing its mirrored value.
            Locate(CfWaistSH, CfLegWidth, udtSetting.HipDepth / 2, CfSSHip)
            FilledRectangleMarking(CfSSHip)
            dpP0.X = CfHemDart.X + 1 / 4
            dpP0.Y = CfHemDart.Y
            AddArcBP(CfHemDart, dpP0, CfLegWidth)

            ''ADD SEAM ALLOWANCE
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            'LEGEND
            dpP0.X = -6
            dpP0.Y = FSideWaist.Y - 1
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = -6
            dpP0.Y = FSideHip.Y - 1
            gsPieceName = "Lower Skirt Front"
            DrawText(dpP0, 109)

            'GROUP AND SEPARATE PIECES SO PRINTING MATRIX WORKS
            dpP0.X = 4
            dpP0.Y = 4
            SeparatePieces(108, dpP0)
        Catch exc As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, exc)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the flared hip yoke front. It has no Try block, so an exception from any
    ''' call propagates to the caller.
    ''' </summary>
    Friend Sub DecoFlaredHipYokeBack()
        'DRAWS A SKIRT BACK WITH FULL FLARE

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Dim Uptake As Double
        ' Uptake widens the back waist, e.g. gdBodyWidth 20, BWaist 7 and Uptake 1 put CbWaistSH
        ' at X -28.
        CalcSkirtDartUptake(FDart, BDart, Uptake)
        GetHip(FHip, BHip)
        Dim CbWaistSH As Point2d, CbLegWidth As Point2d
        Dim CbWaistDart As Point2d, CbSSWaist As Point2d
        Dim CbSSHip As Point2d, CbHemDart As Point2d
        Dim dLHN As Double = udtSetting.LYokeDepth / 2

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4

        LocatePtArc(BSideWaist, BMidHip, BSideHip, dLHN, BSideWaist)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dLHN
        gdBYokeLength = LINELENGTH(dpP0, BSideWaist)

        CbWaistSH.X = -(gdBodyWidth + BWaist + Uptake)
        CbWaistSH.Y = BSideWaist.Y
        CbSSHip.X = -(gdBodyWidth + BHip)
        CbSSHip.Y = BSideHip.Y
        CbLegWidth.X = CbSSHip.X
        CbLegWidth.Y = BSideHem.Y
        ' The hem dart sits a quarter of BHip inward with a plus sign, mirroring the front's
        ' minus.
        CbHemDart.X = CbLegWidth.X + BHip / 4
        CbHemDart.Y = BSideHem.Y
        CbSSWaist.X = CbHemDart.X
        CbSSWaist.Y = FSideHip.Y

        'DRAW BACK SIDE SEAM
        GetLayer(iLayerNum, colLayerColor, 8)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbSSWaist.Y
        dpP1.X = CbWaistPt.X
        dpP1.Y = CbHemDart.Y
        DrawCB(dpP0, dpP1)
        AddLineBP(BSideHip, CbSSWaist)
        AddLineBP(CbHemDart, CbSSWaist)
        RectangleMarking(CbSSWaist)
        FilledRectangleMarking(BSideHip)
        AddLineBP(BSideHip, BSideHem)
        AddLineBP(BSideHem, CbHemDart)

        'DRAW HIP, HEM AND WAIST CURVES
        GetLayer(iLayerNum, colLayerColor, 2)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dLHN
        dpP1.X = CbWaistPt.X
        dpP1.Y = CbSSWaist.Y
        DrawCB(dpP0, dpP1)
        AddArcBP(BSideWaist, BMidHip, BSideHip)
        AddLineBP(BSideWaist, CbWaistSH)
        AddLineBP(BSideHip, CbSSWaist)
        AddLineBP(CbHemDart, CbSSWaist)
        RectangleMarking(CbSSWaist)

        ''ADD GRAIN LINE AND SS SEAM
        dAngle = DEG2RAD(20)
        LegLength = LINELENGTH(CbWaistSH, CbLegWidth)
        ' The guideline is turned by -20 degrees, the mirror of the front's +20.
        LinePt(CbWaistSH, CbLegWidth, LegLength, -dAngle, CbLegWidth)
        AddLineBP(CbWaistSH, CbLegWidth)
        Locate(CbWaistSH, CbLegWidth, udtSetting.HipDepth / 2, CbSSHip)
        FilledRectangleMarking(CbSSHip)
        'ADD BACK SIDE SEAM
        dpP0.X = CbHemDart.X - 1 / 4
        dpP0.Y = CbHemDart.Y
        AddArcBP(CbHemDart, dpP0, CbLegWidth)

        ''ADD SEAM ALLOWANCE
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        ''PLACE PIECE NAMES
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BSideWaist.Y - 1
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BSideHip.Y - 1
        gsPieceName = "Lower Skirt Back"
        DrawText(dpP0, 113)
        'GROUP AND SEPARATE PIECES SO PRINTING MATRIX WORKS
        dpP0.X = -12
        dpP0.Y = 4
        SeparatePieces(112, dpP0)
        dpP0.X = -8
        dpP0.Y = 0
        SeparatePieces(113, dpP0)

        'ADD FACING
        SkirtYokedWaistline(dLHN)

    End Sub

    ''' <summary>
    ''' Builds an inverted V yoke front: an upper piece 108 above the V and a lower gathered piece
    ''' 109 below it.
    ''' </summary>
    Friend Sub DecoInvertedVYokeSkirtFront()
        'DRAWS A SKIRT FRONT WITH FULL FLARE

        Try
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            GetHip(FHip, BHip)

            'DRAW FRONT CENTER
            CfYokePt.X = CfWaistPt.X
            ' The CF yoke point sits half the yoke depth below the CF waist.
            CfYokePt.Y = CfWaistPt.Y - (udtSetting.LYokeDepth / 2)
            GetLayer(iLayerNum, colLayerColor, 1)
            SkirtYokeFrontSeams(CfWaistPt, CfYokePt, iLayerNum, colLayerColor)

            ' LWaist 2, 3, 5 and 12 draw a casing and 8 draws elastic darts; any other value draws
            ' one to three darts by NumFWaistDarts, or a plain waist line for any other count.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 8
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    If udtStyle.NumFWaistDarts = 1 Then
                        DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        DrawThreeFrontSkirtDarts()
                    Else
                        AddLineBP(CfWaistPt, FSideWaist)    'CF LINE
                    End If
            End Select

            '   DRAW HIP,HEM
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4
            AddArcBP(FSideWaist, FMidHip, FSideHip)
            FilledRectangleMarking(FSideHip)

            'DRAW FLARE GUIDELINE
            LegLength = (udtSetting.KneeDepth - udtSetting.LYokeDepth) / 2
            dpP0.X = FSideHip.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            ' SsYokePt lies that distance from the side at full yoke depth toward FSideHem.
            Locate(dpP0, FSideHem, LegLength, SsYokePt)

            ' The V's low point is a third of FHip left of CF at SsYokePt height, so CfYokePt,
            ' CfYokeHemPt and SsYokePt form the V.
            CfYokeHemPt.X = CfWaistPt.X - FHip / 3
            CfYokeHemPt.Y = SsYokePt.Y
            AddLineBP(FSideHip, SsYokePt)
            AddLineBP(CfYokePt, CfYokeHemPt)
            DrawDiamondMarking(CfYokePt)    'DRAW CF DOT
            AddLineBP(CfYokeHemPt, SsYokePt)
            FilledRectangleMarking(CfYokeHemPt)
            FilledCircleMarking(SsYokePt)

            If udtSetting.SeamAll > 0 Then
                DrawVerticalCenterSeams(CfWaistPt, udtSetting.SeamAll, True)
                DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 3)
            End If

            GetLayer(iLayerNum, colLayerColor, 7)
            ' Gathers widens the lower piece, e.g. FHip 9 and SkirtGathers 0.5 give 1.5; zero
            ' gathers leaves the points unchanged.
            Dim Gathers As Double = FHip / 3 * udtSetting.SkirtGathers
            ' Both shared points are moved in place, so only the lower piece drawn after this line
            ' gets the extra width.
            SsYokePt.X = SsYokePt.X - Gathers
            FSideHem.X = FSideHem.X - Gathers
            DrawCF(CfYokePt, CfHem)     'FRONT
            AddLineBP(CfYokePt, CfYokeHemPt)
            DrawDiamondMarking(CfYokePt)    'DRAW CF DOT
            AddLineBP(CfYokeHemPt, SsYokePt)
            FilledRectangleMarking(CfYokeHemPt)
            FilledCircleMarking(SsYokePt)
            AddLineBP(SsYokePt, FSideHem)
            AddLineBP(CfHem, FSideHem)

            If udtSetting.SeamAll > 0 Then
                DrawVerticalCenterSeams(CfHem, udtSetting.SeamAll, False)
                DrawHorzCenterSeams(CfYokePt, udtSetting.SeamAll, False)
            End If

            ''ADD SEAM ALLOWANCE
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            'LEGEND
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Upper Skirt Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = -6
            dpP0.Y = SsYokePt.Y - 2
            gsPieceName = "Lower Skirt Front"
            DrawText(dpP0, 109)

            'GROUP AND SEPARATE PIECES SO PRINTING MATRIX WORKS
            dpP0.X = Gathers
            dpP0.Y = -4
            SeparatePieces(109, dpP0)
        Catch exc As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, exc)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the inverted V yoke. It has no Try block, so exceptions reach the
    ''' caller.
    ''' </summary>
    Friend Sub DecoInvertedVYokeSkirtBack()
        'DRAWS A SKIRT BACK WITH FULL FLARE

        Dim CfGathers As Double
        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        GetHip(FHip, BHip)

        'DRAW CB LINE
        CbYokePt.X = CbWaistPt.X
        CbYokePt.Y = CbWaistPt.Y - (udtSetting.LYokeDepth / 2)
        DrawCB(CbWaistPt, CbYokePt)

        ' Only LWaist 2 and 3 draw a casing here; the dart count comes from NumBWaistDarts.
        Select Case udtStyle.LWaist
            Case 2, 3
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 8
                DrawElasticBackSkirtDarts(BSideWaist)
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        DrawOneBackSkirtDart()
                    Case 2
                        DrawTwoBackSkirtDarts()
                    Case 3
                        DrawThreeBackSkirtDarts()
                    Case Else
                        AddLineBP(CbWaistPt, BSideWaist)
                End Select
        End Select

        '   DRAW HIP,HEM
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4
        AddArcBP(BSideWaist, BMidHip, BSideHip)
        FilledRectangleMarking(BSideHip)

        'DRAW FLARE GUIDELINE
        LegLength = (udtSetting.KneeDepth - udtSetting.LYokeDepth) / 2
        dpP0.X = BSideHip.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LYokeDepth
        Locate(dpP0, BSideHem, LegLength, SsYokePt)

        ' The V's low point is a third of BHip right of CB, mirroring the front.
        CbYokeHemPt.X = CbWaistPt.X + BHip / 3
        CbYokeHemPt.Y = SsYokePt.Y
        AddLineBP(BSideHip, SsYokePt)
        AddLineBP(CbYokePt, CbYokeHemPt)
        DrawDiamondMarking(CbYokePt)    'DRAW CB DOT
        AddLineBP(CbYokeHemPt, SsYokePt)
        FilledCircleMarking(CbYokeHemPt)
        FilledCircleMarking(SsYokePt)

        If udtSetting.SeamAll > 0 Then
            DrawVerticalCenterSeams(CbWaistPt, udtSetting.SeamAll, True)
            DrawVerticalCenterSeams(CbYokePt, udtSetting.SeamAll, False, 3)
        End If

        GetLayer(iLayerNum, colLayerColor, 8)
        ' The gather width is added in X, mirroring the front's subtraction.
        CfGathers = BHip / 3 * udtSetting.SkirtGathers
        SsYokePt.X = SsYokePt.X + CfGathers
        BSideHem.X = BSideHem.X + CfGathers
        DrawCB(CbYokePt, CbHem)
        AddLineBP(CbYokePt, CbYokeHemPt)
        DrawDiamondMarking(CbYokePt)    'DRAW Cb DOT
        AddLineBP(CbYokeHemPt, SsYokePt)
        FilledCircleMarking(CbYokeHemPt)
        FilledCircleMarking(SsYokePt)
        AddLineBP(SsYokePt, BSideHem)
        AddLineBP(CbHem, BSideHem)

        If udtSetting.SeamAll > 0 Then
            DrawVerticalCenterSeams(CbHem, udtSetting.SeamAll, False)
            DrawHorzCenterSeams(CbYokePt, udtSetting.SeamAll, True)
        End If

        ''ADD SEAM ALLOWANCE
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        ''PLACE PIECE NAMES
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Upper Skirt Back"
        DrawText(dpP0, 112)
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = SsYokePt.Y - 2
        gsPieceName = "Lower Skirt Back"
        DrawText(dpP0, 113)

        'GROUP AND SEPARATE PIECES SO PRINTING MATRIX WORKS
        dpP0.X = -FHip
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
        ' The lower piece is moved further left by the gather width than the upper piece.
        dpP0.X = -(FHip + CfGathers)
        dpP0.Y = -4
        SeparatePieces(113, dpP0)

    End Sub

End Module
