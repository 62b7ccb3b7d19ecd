' Drafts six decorative skirt pattern pieces: a yoked front and back with side pleats, a front and
' back yoke with godet insets, and a front and back yoke for a side train. Every routine starts
' from GetSkirtDimensions and a hemline or dart calculation. It then reshapes the shared
' module-level points (waist, hip, hem, yoke and pleat points), picks a drawing layer with
' GetLayer, and adds arcs and lines with AddArcBP and AddLineBP. Seam allowances are added only
' when udtSetting.SeamAll is positive, and the routines finish with labels and SeparatePieces. The
' shared scratch values (dpP0, dpP1, LegLength, dAngle) are overwritten freely, so each value must
' be set immediately before the call that reads it.
Imports GarviNia.modCalc
Imports GarviNia.modDartCalculations
Imports GarviNia.modDrawHemAllowances
Imports GarviNia.modErrorCodes
Imports GarviNia.modFunctionCalls
Imports GarviNia.modLIBGlobals
Imports GarviNia.modLayerConstants
Imports GarviNia.modMarkings
Imports GarviNia.modSkirtClosures
Imports GarviNia.modSkirtsFlared
Imports GarviNia.modStructures
Imports GarviNia.modText
Imports GarviNia.modWaistCasings

Partial Module modDecoSkirts
    
    ''' <summary>
    ''' Draws the front yoke on layer 7 and the front panel on layer 1. The panel gets three side
    ''' pleats, and each pleat widens the panel by twice udtSetting.PleatWidth, so the side seam
    ''' moves outward by six pleat widths.
    ''' </summary>
    Friend Sub DecoYokedSidePleatsSkirtFront()
        Try
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' FMidHip sits a quarter inch above the side hip and serves as the middle point of the
            ' waist-to-hip side seam arc.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y
            ' Turns the hem flare distance into an angle in the shared dAngle, which is set before
            ' the flared side seam is calculated.
            dAngle = INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)

            Call CalcFrontFlaredSideseam(CfWaistPt, FSideWaist, FSideHip, FMidHip, FSideHem, FWaist, DartPt1, RDart1, LDart1)

            ' SsYokePt is LYokeDepth along the side arc. FMidHip is then moved a quarter inch
            ' short of it, so the yoke's side arc ends exactly at SsYokePt. For example, a depth
            ' of 4 gives 4 and 3.75.
            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, SsYokePt)
            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth - 1 / 4, FMidHip)

            'Layer 7 - Front Skirt Yoke
            Call GetLayer(iLayerNum, colLayerColor, 7)
            ' At centre front the yoke is a fixed 2 deep, whatever LYokeDepth is at the side.
            CfYokePt.X = CfWaistPt.X
            CfYokePt.Y = CfWaistPt.Y - 2
            Call SkirtYokeFrontSeams(CfWaistPt, CfYokePt, iLayerNum, colLayerColor)

            ' dpP1 is the control point that bows the waist arc. Its X is absolute, not relative
            ' to CfWaistPt.
            dpP1.X = -1 / 4
            dpP1.Y = CfWaistPt.Y

            Call AddArcBP(CfWaistPt, dpP1, FSideWaist)
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)

            Call AddArcBP(FSideWaist, FMidHip, SsYokePt)
            Call AddLineBP(CfYokePt, SsYokePt)

            'Layer 1 - Front Skirt Panel (sideseams)
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call SkirtYokeFrontSeams(CfYokePt, CfHem, iLayerNum, colLayerColor)

            'pleat markings over yoke area
            LegLength = LINELENGTH(CfYokePt, SsYokePt)
            Call Locate(CfYokePt, SsYokePt, LegLength / 4, P0R)
            Call LocateMid(CfYokePt, SsYokePt, P1R)
            Call Locate(SsYokePt, CfYokePt, LegLength / 4, P2R)

            ' Front X decreases toward the side, so subtracting widens toward the side seam. Each
            ' pleat shifts everything beyond it by a further 2*PleatWidth. With a width of 1, P0
            ' spans 0 to 2, the middle pleat shifts 2 and spans 2 to 4, and the last shifts 4 and
            ' spans 4 to 6.
            P0L.X = P0R.X - udtSetting.PleatWidth * 2
            P0L.Y = P0R.Y
            P1R.X = P1R.X - udtSetting.PleatWidth * 2
            P1L.X = P1R.X - udtSetting.PleatWidth * 2
            P1L.Y = P1R.Y
            P2R.X = P2R.X - udtSetting.PleatWidth * 4
            P2L.X = P2R.X - udtSetting.PleatWidth * 2
            P2L.Y = P2R.Y

            Call LocateMid(P0R, P0L, P0Center)
            Call LocateMid(P1R, P1L, P1Center)
            Call LocateMid(P2R, P2L, P2Center)

            'pleat markings over seam allowance arc - CfHemPleat
            dpP1.X = CfHem.X - 1 / 4
            dpP1.Y = CfHem.Y

            LegLength = LENGTHOFARC(CfHem, dpP1, FSideHem)

            Call LocatePtArc(CfHem, dpP1, FSideHem, LegLength / 4, P3R)
            Call LocateMidArc(CfHem, dpP1, FSideHem, P4R)
            ' Measuring from the side hem back toward centre front places P5R at three quarters of
            ' the arc.
            Call LocatePtArc(FSideHem, dpP1, CfHem, LegLength / 4, P5R)

            P3L.X = P3R.X - udtSetting.PleatWidth * 2
            P3L.Y = P3R.Y
            P4R.X = P4R.X - udtSetting.PleatWidth * 2
            P4L.X = P4R.X - udtSetting.PleatWidth * 2
            P4L.Y = P4R.Y
            P5R.X = P5R.X - udtSetting.PleatWidth * 4
            P5L.X = P5R.X - udtSetting.PleatWidth * 2
            P5L.Y = P5R.Y

            Call LocateMid(P3R, P3L, P3Center)
            Call LocateMid(P4R, P4L, P4Center)
            Call LocateMid(P5R, P5L, P5Center)

            ' Both ends of the side seam move out by the full six pleat widths so the panel stays
            ' the same shape.
            SsYokePt.X = SsYokePt.X - udtSetting.PleatWidth * 6
            FSideHem.X = FSideHem.X - udtSetting.PleatWidth * 6

            ' P0Center is recomputed as an intersection involving the yoke segment from P1R to P0L
            ' and the pleat centre line toward P3Center. This gives the folded pleat a pointed top
            ' on the yoke seam.
            Call FindInt(P1R, P0L, P0Center, P3Center, P0Center)

            Call AddLineBP(CfYokePt, P0R)

            Call AddLineBP(P0Center, P0R)
            Call AddLineBP(P0Center, P1R)
            Call DrawPleatCenter(P0Center, P3Center)

            Call DrawMarkings(P0R, P3R)
            Call DrawMarkings(P0L, P3L)
            Call FindInt(P2R, P1L, P1Center, P4Center, P1Center)

            Call AddLineBP(P1R, P1Center)
            Call AddLineBP(P1Center, P2R)
            Call DrawPleatCenter(P1Center, P4Center)

            Call DrawMarkings(P1R, P4R)
            Call DrawMarkings(P1L, P4L)
            Call FindInt(P2L, SsYokePt, P2Center, P5Center, P2Center)

            Call AddLineBP(P2Center, SsYokePt)
            Call AddLineBP(P2R, P2Center)
            Call DrawMarkings(P2R, P5R)
            Call DrawMarkings(P2L, P5L)
            Call DrawPleatCenter(P2Center, P5Center)
            ' The hem is drawn as straight segments that step across each pleat's right and left
            ' edges.
            Call AddLineBP(SsYokePt, FSideHem)
            Call AddLineBP(CfHem, P3R)
            Call AddLineBP(P3R, P3L)
            Call AddLineBP(P3L, P4R)
            Call AddLineBP(P4R, P4L)
            Call AddLineBP(P4L, P5R)
            Call AddLineBP(P5R, P5L)
            Call AddLineBP(P5L, FSideHem)

            ' FSideHip is shifted by the same six pleat widths so it stays level with the moved
            ' side seam.
            FSideHip.X = FSideHip.X - udtSetting.PleatWidth * 6
            Call FilledRectangleMarking(SsYokePt)

            'Find front hemline length
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)

            ' Piece 108 is the panel and piece 109 is the yoke; each gets its own seam allowance.
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(109, colLSFront, True)
            dpP0.X = -4
            dpP0.Y = CfYokePt.Y - 2
            modLIBGlobals.gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            modLIBGlobals.gsPieceName = "Skirt Yoke Front"
            Call DrawText(dpP0, 109)

            ' Only the yoke piece is offset, by (0, 6), so it sits apart from the panel.
            dpP0.X = 0
            dpP0.Y = 6
            Call SeparatePieces(109, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back yoke on layer 8 and the back panel on layer 2. They share a curved seam from
    ''' CbYokePt to SsYokePt, drawn once on each layer so both pieces match.
    ''' </summary>
    Friend Sub DecoYokedSidePleatsSkirtBack()

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' The dart ends are passed in the opposite order from the front call.
        Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4
        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y
        ' The dart point is set to hip depth below the back waist. The back yoke meets centre back
        ' at hip level.
        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth
        CbYokePt.X = CbWaistPt.X
        CbYokePt.Y = BSideHip.Y
        ' Unlike the front, the flare angle here is measured from the side waist rather than the
        ' side hip.
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)

        Call CalcBackFlaredSideseam(CbWaistPt, BSideWaist, BSideHip, BMidHip, BSideHem, BWaist, DartPt1, RDart1, LDart1)

        ' These steps mirror the front: SsYokePt is LYokeDepth along the side arc, and BMidHip
        ' ends a quarter inch short of it.
        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, SsYokePt)
        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth - 1 / 4, BMidHip)

        'Layer 8 - Back Skirt Yoke
        Call GetLayer(iLayerNum, colLayerColor, 8)

        Call SkirtYokeBackSeams(CbWaistPt, CbYokePt, iLayerNum, colLayerColor)

        ' Back X increases toward the side, so the control point offsets are positive here.
        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbWaistPt.Y

        Call AddArcBP(CbWaistPt, dpP1, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)

        Call AddArcBP(BSideWaist, BMidHip, SsYokePt)

        dpP1.X = CbWaistPt.X + 2
        dpP1.Y = CbYokePt.Y

        Call AddArcBP(CbYokePt, dpP1, SsYokePt)

        ' Centre-back seam allowances are drawn for the yoke between waist and yoke, and again
        ' later for the panel between yoke and hem.
        If udtSetting.SeamAll > 0.0 Then
            Call DrawVerticalCenterSeams(CbWaistPt, udtSetting.SeamAll, True, 1)
            Call DrawVerticalCenterSeams(CbYokePt, udtSetting.SeamAll, False, 1)
        End If

        'Layer 2 - Back Skirt Panel (sideseam)
        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call SkirtYokeBackSeams(CbYokePt, CbHem, iLayerNum, colLayerColor)

        dpP1.X = CbWaistPt.X + 2
        dpP1.Y = CbYokePt.Y

        Call AddArcBP(CbYokePt, dpP1, SsYokePt)
        Call AddLineBP(SsYokePt, BSideHem)

        Call FilledRectangleMarking(SsYokePt)

        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbHem.Y

        ' dpP1 is reused as the hem curve's control point, and the same arc gives the back hemline
        ' length.
        Call DrawHemlineCurve(CbHem, dpP1, BSideHem)

        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0.0 Then
            Call DrawVerticalCenterSeams(CbYokePt, udtSetting.SeamAll, True, 1)
            Call DrawVerticalCenterSeams(CbHem, udtSetting.SeamAll, False, 1)
        End If

        If udtSetting.SeamAll > 0.0 Then
            Call DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbYokePt.Y - 2
        modLIBGlobals.gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        modLIBGlobals.gsPieceName = "Skirt Yoke Back"
        Call DrawText(dpP0, 113)

        ' The offset for separating pieces scales with the side hip X. The yoke is then moved 4
        ' further in Y so it clears the panel.
        dpP0.X = BSideHip.X * 4
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

        dpP0.Y = 4
        Call SeparatePieces(113, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the front yoke with a pointed or scalloped lower edge at hip level, then passes the
    ''' openings below it to DecoGodet. dHip, one sixth of the front hip, sets how far the points
    ''' rise. For example, FHip of 18 gives dHip of 3.
    ''' </summary>
    Friend Sub DecoGodetSkirtFront()
        Try
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call GetHip(FHip, BHip)
            Dim dHip As Double
            dHip = FHip / 6

            ' The hip line is moved up to yoke depth, so the yoke's lower edge sits LYokeDepth
            ' below the waist.
            FSideHip.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4

            ' Waist darts must end inside the yoke. For example, a depth of 5 with a dart length
            ' of 6 becomes a dart length of 4.
            If udtSetting.LFDartLength >= udtSetting.LYokeDepth Then
                udtSetting.LFDartLength = udtSetting.LYokeDepth - 1
            End If

            'Front Waist Casings
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case 8
                    Call DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                Case Else
                    If udtStyle.NumFWaistDarts = 1 Then
                        Call DrawOneFrontSkirtDart()
                    Else
                        If udtStyle.NumFWaistDarts = 2 Then
                            Call DrawTwoFrontSkirtDarts()
                        Else
                            If udtStyle.NumFWaistDarts = 3 Then
                                Call DrawThreeFrontSkirtDarts()
                            Else
                                Call AddLineBP(CfWaistPt, FSideWaist)
                            End If
                        End If
                    End If
            End Select

            ' With FHip of 18, P0 is 4.5 from centre front and P1 is 4.5 inside the side along the
            ' hip line. P1Center is 9 from centre front and 3 above the hip line, toward the
            ' waist.
            P0.X = CfWaistPt.X - FHip / 4
            P0.Y = FSideHip.Y
            P1.X = FSideHip.X + FHip / 4
            P1.Y = FSideHip.Y
            P1Center.X = CfWaistPt.X - FHip / 2
            P1Center.Y = FSideHip.Y + dHip

            'Front center leg locations
            dpP0.X = CfWaistPt.X + FHip / 4
            dpP0.Y = FSideHip.Y

            ' CfYokePt is raised by dHip, so the centre front edge of the yoke rises to a point
            ' like P1Center.
            CfYokePt.X = CfWaistPt.X
            CfYokePt.Y = FSideHip.Y + dHip

            'Locate P0Center on the center front arc
            LegLength = LENGTHOFARC(P0, CfYokePt, dpP0)
            ' P0Center is a quarter of the way along the arc from P0 through CfYokePt. It serves
            ' as the middle point when panel style 2 draws curves.
            Call LocatePtArc(P0, CfYokePt, dpP0, LegLength / 4, P0Center)

            'Front sideseam locations
            Call LocatePtArc(FSideHip, FMidHip, FSideWaist, dHip, SsYokePt)
            Call LocatePtArc(FSideHip, FMidHip, SsYokePt, dHip + 1 / 4, FMidHip)

            'Front sideseam locations
            dpP0.X = FSideHip.X - FHip / 4
            dpP0.Y = FSideHip.Y

            LegLength = LENGTHOFARC(P1, SsYokePt, dpP0)
            Call LocatePtArc(P1, SsYokePt, dpP0, dHip, P2Center)
            'end adder for godets

            'Front Skirt Yoke
            Call SkirtYokeFrontSeams(CfWaistPt, CfYokePt, iLayerNum, colLayerColor)

            ' Panel style 2 joins the yoke points with arcs. Every other style joins them with
            ' straight lines, giving sharp points.
            Select Case udtStyle.PanelStyle

                Case 2

                    Call AddArcBP(P0, P0Center, CfYokePt)
                    Call AddArcBP(P0, P1Center, P1)
                    Call AddArcBP(P1, P2Center, SsYokePt)

                Case Else
                    Call AddLineBP(CfYokePt, P0)
                    Call AddLineBP(P0, P1Center)
                    Call AddLineBP(P1, P1Center)
                    Call AddLineBP(SsYokePt, P1)


            End Select

            Call AddArcBP(FSideWaist, FMidHip, SsYokePt)

            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 2
            modLIBGlobals.gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            'Front Yoke Godets and Raw Edge Godets
            SideHemPt0.X = P0.X
            SideHemPt0.Y = CfHem.Y
            SideHemPt1.X = P1.X
            SideHemPt1.Y = CfHem.Y

            Call DecoGodet(P0, P1, P1Center, SideHemPt0, SideHemPt1)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back mirror of the godet front, using BHip and positive X offsets toward the side. It has no
    ''' error handler of its own.
    ''' </summary>
    Friend Sub DecoGodetSkirtBack()
        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call GetHip(FHip, BHip)

        Dim dHip As Double
        dHip = BHip / 6

        BSideHip.Y = CbWaistPt.Y - udtSetting.LYokeDepth
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4

        ' The back dart length is clamped the same way, so back darts end one unit inside the
        ' yoke.
        If udtSetting.LBDartLength >= udtSetting.LYokeDepth Then
            udtSetting.LBDartLength = udtSetting.LYokeDepth - 1
        End If

        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 8
                Call DrawElasticBackSkirtDarts(BSideWaist)

            Case Else

                ' The back selects its dart count with Select Case, while the front uses nested
                ' Ifs; both cover 1 to 3 darts and fall back to a plain waist line.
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


        P0.X = CbWaistPt.X + BHip / 4
        P0.Y = BSideHip.Y
        P1.X = BSideHip.X - BHip / 4
        P1.Y = BSideHip.Y
        P1Center.X = CbWaistPt.X + BHip / 2
        P1Center.Y = BSideHip.Y + dHip

        'Back center leg locations 
        dpP0.X = CbWaistPt.X - BHip / 4
        dpP0.Y = BSideHip.Y

        CbYokePt.X = CbWaistPt.X
        CbYokePt.Y = BSideHip.Y + dHip

        'Locate P0Center on the center back arc
        LegLength = LENGTHOFARC(P0, CbYokePt, dpP0)
        ' P0Center is a quarter of the arc from P0 through CbYokePt, used only by the curved panel
        ' style.
        Call LocatePtArc(P0, CbYokePt, dpP0, LegLength / 4, P0Center)

        'Decolletage sideseam locations
        Call LocatePtArc(BSideHip, BMidHip, BSideWaist, dHip, SsYokePt)
        Call LocatePtArc(BSideHip, BMidHip, SsYokePt, dHip + 1 / 4, BMidHip)

        'back sideseam locations
        dpP0.X = BSideHip.X + BHip / 4
        dpP0.Y = BSideHip.Y

        LegLength = LENGTHOFARC(P1, SsYokePt, dpP0)
        Call LocatePtArc(P1, SsYokePt, dpP0, dHip, P2Center)

        'Back Yoke 
        Call SkirtYokeBackSeams(CbWaistPt, CbYokePt, iLayerNum, colLayerColor)

        Select Case udtStyle.PanelStyle

            Case 2

                Call AddArcBP(P0, P0Center, CbYokePt)
                Call AddArcBP(P0, P1Center, P1)
                Call AddArcBP(P1, P2Center, SsYokePt)

            Case Else
                Call AddLineBP(CbYokePt, P0)
                Call AddLineBP(P0, P1Center)
                Call AddLineBP(P1, P1Center)
                Call AddLineBP(SsYokePt, P1)
        End Select

        Call AddArcBP(BSideWaist, BMidHip, SsYokePt)

        If udtSetting.SeamAll > 0.0 Then
            Call AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 2
        modLIBGlobals.gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' The separation offset for this piece comes from GetSeparatePiecesBackOffset instead of
        ' being set inline.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a front yoke whose side is rotated about a dart point, closing the waist dart. It then
    ''' calls DecoSideTrainFront to draw the train.
    ''' </summary>
    Friend Sub DecoYokedSideTrainSkirtFront()
        Dim dLyokeDepth As Double
        ' The yoke depth is captured before the Try block and used only for the centre-front yoke
        ' point.
        dLyokeDepth = udtSetting.LYokeDepth

        Try
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4
            ' Pivoting from 8 below the waist, each side point keeps its distance to DartPt1 and
            ' is turned by the dart angle. The front turns by the negative angle and the back by
            ' the positive one.
            DartPt1.Y = CfWaistPt.Y - 8
            LegLength = LINELENGTH(DartPt1, FSideHip)

            dAngle = CalcAngle(DartPt1, RDart1, LDart1)

            LegLength = LINELENGTH(FSideWaist, DartPt1)
            Call LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            LegLength = LINELENGTH(FSideHip, DartPt1)
            Call LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)

            LegLength = LINELENGTH(FMidHip, DartPt1)
            Call LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)

            LegLength = LINELENGTH(FSideHem, DartPt1)
            Call LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)
            ' SsYokePt is half the hip-to-knee depth down the rotated side seam. For example,
            ' KneeDepth 22 and HipDepth 8 put it 7 below the side hip.
            Call Locate(FSideHip, FSideHem, (udtSetting.KneeDepth - udtSetting.HipDepth) / 2, SsYokePt)

            'Layer 1 - Front Skirt
            Call GetLayer(iLayerNum, colLayerColor, 1)
            CfYokePt.X = CfWaistPt.X
            CfYokePt.Y = CfWaistPt.Y - dLyokeDepth
            Call SkirtYokeFrontSeams(CfWaistPt, CfYokePt, iLayerNum, colLayerColor)

            dpP0.X = CfWaistPt.X - 1
            dpP0.Y = CfWaistPt.Y

            Call AddArcBP(CfWaistPt, dpP0, FSideWaist)
            Call AddArcBP(FSideWaist, FMidHip, FSideHip)

            Call FilledRectangleMarking(FSideHip)
            Call AddLineBP(FSideHip, SsYokePt)

            ' The yoke's lower edge is two arcs meeting at the midpoint of the line from centre
            ' front to SsYokePt, each bowed by a control point a quarter inch beyond its end.
            Call LocateMid(CfYokePt, SsYokePt, P0Center)

            dpP0.X = CfYokePt.X - 1 / 4
            dpP0.Y = CfYokePt.Y
            Call AddArcBP(CfYokePt, dpP0, P0Center)

            dpP0.X = SsYokePt.X + 1 / 4
            dpP0.Y = SsYokePt.Y
            Call AddArcBP(SsYokePt, dpP0, P0Center)

            If udtSetting.SeamAll > 0.0 Then
                Call AddSeams(108, colLFront, True)
            End If

            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            modLIBGlobals.gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            ' The train is drawn only after the yoke's seams and label are in place.
            Call DecoSideTrainFront()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back mirror of the side-train front: the side is rotated by the positive dart angle and the
    ''' back points are marked with an outline rectangle.
    ''' </summary>
    Friend Sub DecoYokedSideTrainSkirtBack()
        Dim dLyokeDepth As Double
        dLyokeDepth = udtSetting.LYokeDepth

        Try
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
            Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

            BMidHip.X = BSideHip.X
            BMidHip.Y = BSideHip.Y + 1 / 4
            DartPt1.Y = CbWaistPt.Y - 8
            LegLength = LINELENGTH(DartPt1, BSideHip)

            dAngle = CalcAngle(DartPt1, RDart1, LDart1)

            LegLength = LINELENGTH(BSideWaist, DartPt1)
            Call LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

            LegLength = LINELENGTH(BSideHip, DartPt1)
            Call LinePt(DartPt1, BSideHip, LegLength, dAngle, BSideHip)

            LegLength = LINELENGTH(BMidHip, DartPt1)
            Call LinePt(DartPt1, BMidHip, LegLength, dAngle, BMidHip)

            LegLength = LINELENGTH(BSideHem, DartPt1)
            Call LinePt(DartPt1, BSideHem, LegLength, dAngle, BSideHem)
            Call Locate(BSideHip, BSideHem, (udtSetting.KneeDepth - udtSetting.HipDepth) / 2, SsYokePt)

            'Layer 2 - Back Skirt
            Call GetLayer(iLayerNum, colLayerColor, 2)
            CbYokePt.X = CbWaistPt.X
            CbYokePt.Y = CbWaistPt.Y - dLyokeDepth
            Call SkirtYokeBackSeams(CbWaistPt, CbYokePt, iLayerNum, colLayerColor)

            dpP0.X = CbWaistPt.X + 1
            dpP0.Y = CbWaistPt.Y

            Call AddArcBP(CbWaistPt, dpP0, BSideWaist)
            Call AddArcBP(BSideWaist, BMidHip, BSideHip)

            Call RectangleMarking(BSideHip)
            Call AddLineBP(BSideHip, SsYokePt)

            Call LocateMid(CbYokePt, SsYokePt, P0Center)

            dpP0.X = CbYokePt.X + 1 / 4
            dpP0.Y = CbYokePt.Y
            Call AddArcBP(CbYokePt, dpP0, P0Center)

            ' The side control point is offset by a negative quarter inch here, the reverse of the
            ' front.
            dpP0.X = SsYokePt.X - 1 / 4
            dpP0.Y = SsYokePt.Y
            Call AddArcBP(SsYokePt, dpP0, P0Center)

            If udtSetting.SeamAll > 0.0 Then
                Call AddSeams(112, colLBack, True)
            End If

            ' Centre-back seam allowances are added for the yoke span between waist and CbYokePt.
            If udtSetting.SeamAll > 0.0 Then
                Call DrawVerticalCenterSeams(CbWaistPt, udtSetting.SeamAll, True, 1)
                Call DrawVerticalCenterSeams(CbYokePt, udtSetting.SeamAll, False, 1)
            End If

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CbWaistPt.Y - 4
            modLIBGlobals.gsPieceName = "Skirt Back"
            Call DrawText(dpP0, 112)

            ' Piece 112 is offset by four times the front side hip X before DecoSideTrainBack
            ' draws the train.
            dpP0.X = FSideHip.X * 4
            dpP0.Y = 0
            Call SeparatePieces(112, dpP0)

            Call DecoSideTrainBack()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
