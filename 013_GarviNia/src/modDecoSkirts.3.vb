' Drafts the pattern pieces for a double-yoke pleated skirt: a front and a back skirt panel, plus
' an upper and a lower yoke for each. The top edge of each skirt panel is a shaped yoke line with
' two pleat openings. Each Friend routine draws its skirt panel and then calls its private yoke
' routine. The yoke routine draws the upper yoke from waist to hip and the lower yoke from hip
' down to the skirt's top edge, and both share the same shaped seam. The routines pass data
' through module-level fields: the skirt routines set gdFYokeLength and gdBYokeLength for the yoke
' routines, and the back skirt reads the dYokeDepth that the front skirt last set, so the front
' must run first. Piece numbers 108, 112 and 131 to 134 tie together the AddSeams, text and
' SeparatePieces calls for each piece.
Imports DevExpress.Utils
Imports Microsoft.VisualBasic.ApplicationServices

Partial Module modDecoSkirts



    ''' <summary>
    ''' Draws the front skirt panel on layer 1 from the yoke line down to the hem, then draws the
    ''' front yokes; any exception is reported through GeneralError with this method's name.
    ''' </summary>
    Friend Sub DecoDoubleYokeSkirtFront()

        Dim yoke_pt As Point2d
        ' The centre-front extension is one dX wide, and each pleat opening in the top edge is 2 *
        ' dX wide.
        Dim dX As Double = udtSetting.PleatWidth

        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Sets the module-level dYokeDepth, which DecoDoubleYokeSkirtBack reads for its own
            ' yoke line.
            dYokeDepth = udtSetting.LYokeDepth

            yoke_pt.X = CfWaistPt.X
            ' The skirt's top edge sits half the yoke depth below hip level; for example, a hip at
            ' Y 20 with a depth of 3 puts it at Y 18.5.
            yoke_pt.Y = FSideHip.Y - dYokeDepth / 2

            'add yoke width and yoke depth

            SsYokePt.X = FSideHip.X
            SsYokePt.Y = yoke_pt.Y

            ' Both points share one Y, so this is the straight distance from centre front to side
            ' along the yoke line; DecoDoubleYokeFront reuses it to place its shaped points.
            gdFYokeLength = LINELENGTH(yoke_pt, SsYokePt)

            Call DrawCF(yoke_pt, CfHem) 'Draw front center line from waist to +underlay

            ' The extension is one dX in +X from the centre-front point; it is drawn across the
            ' top here and marked down to the hem below.
            dpP0.X = yoke_pt.X + dX
            dpP0.Y = yoke_pt.Y

            AddLineBP(yoke_pt, dpP0)

            'add bottom points
            dpP1.X = yoke_pt.X + dX
            dpP1.Y = CfHem.Y

            Call DrawHemline(CfHem, dpP1)
            Call DrawMarkings(dpP0, dpP1)

            'draw seam allowance on pleats and hemline
            If udtSetting.SeamAll > 0 Then
                ' Allowance markings go at the extension's top corner, using the seam width, and
                ' at its bottom corner, using the hem width.
                Call DrawVerticalCenterSeams(dpP0, udtSetting.SeamAll, True, 1)
                Call DrawVerticalCenterSeams(dpP1, udtSetting.HemWidth, False, 1)

                'add hem seam line
                dpP0.X = yoke_pt.X
                ' A second line one hem width below the hem, drawn across the extension, marks the
                ' edge of the hem allowance.
                dpP0.Y = CfHem.Y - udtSetting.HemWidth

                dpP1.X = yoke_pt.X + dX
                dpP1.Y = CfHem.Y - udtSetting.HemWidth

                Call DrawHemline(dpP0, dpP1)
            End If

            'draw two pleats
            dPointWidth = gdFYokeLength * 0.33

            ' Style 2 moves each section centre 1 unit toward the hem, which with arcs gives
            ' rounded scallops; every other style moves it 2 units toward the waist, which with
            ' straight lines gives points.
            Select Case udtStyle.PanelStyle
                Case 2
                    dPointHeight = 1
                Case Else
                    dPointHeight = 2
            End Select

            ' The line is split at w and 2w with section centres at w/2, 1.5w and 2.5w; because 3
            ' × 0.33 = 0.99, the last section runs on to the side and is slightly wider. With a
            ' length of 15: P0 = 4.95, P1 = 9.9, centres = 2.475, 7.425, 12.375.
            Call Locate(yoke_pt, SsYokePt, dPointWidth, P0)
            Call Locate(yoke_pt, SsYokePt, dPointWidth * 2, P1)

            Call Locate(yoke_pt, SsYokePt, dPointWidth / 2, P0Center)
            Call Locate(yoke_pt, SsYokePt, ((dPointWidth * 2) - (dPointWidth / 2)), P1Center)
            Call Locate(yoke_pt, SsYokePt, ((dPointWidth * 2) + (dPointWidth / 2)), P2Center)

            Select Case udtStyle.PanelStyle
                Case 2
                    P0Center.Y = P0Center.Y - dPointHeight
                    P1Center.Y = P1Center.Y - dPointHeight
                    P2Center.Y = P2Center.Y - dPointHeight

                    ' Each pleat opens a 2 * dX gap in the top edge, so points past the first
                    ' pleat shift 2 * dX and points past the second shift 4 * dX; with dX = 1, P1
                    ' moves 2 and the side point moves 4.
                    P1.X = P1.X - dX * 2

                    P1Center.X = P1Center.X - dX * 2
                    P2Center.X = P2Center.X - (dX * 4)

                    SsYokePt.X = SsYokePt.X - (dX * 4)

                    ' The edge runs: scallop, first gap, scallop, second gap, scallop, ending at
                    ' the shifted side; dpP0 is reused as the far corner of each gap.
                    AddArcBP(yoke_pt, P0Center, P0)

                    dpP0.X = P0.X - (dX * 2)

                    dpP0.Y = P0.Y
                    AddLineBP(P0, dpP0)

                    AddArcBP(dpP0, P1Center, P1)

                    dpP0.X = P1.X - (dX * 2)
                    dpP0.Y = P1.Y

                    AddLineBP(P1, dpP0)
                    AddArcBP(dpP0, P2Center, SsYokePt)

                Case Else

                    ' Same path as style 2, but each section is two straight lines meeting at a
                    ' raised point instead of an arc.
                    P0Center.Y = P0Center.Y + dPointHeight
                    P1Center.Y = P1Center.Y + dPointHeight
                    P2Center.Y = P2Center.Y + dPointHeight

                    P1.X = P1.X - dX * 2

                    P1Center.X = P1Center.X - dX * 2
                    P2Center.X = P2Center.X - (dX * 4)

                    SsYokePt.X = SsYokePt.X - (dX * 4)

                    AddLineBP(yoke_pt, P0Center)
                    AddLineBP(P0Center, P0)

                    dpP0.X = P0.X - (dX * 2)

                    dpP0.Y = P0.Y
                    AddLineBP(P0, dpP0)

                    AddLineBP(dpP0, P1Center)
                    AddLineBP(P1Center, P1)

                    dpP0.X = P1.X - (dX * 2)
                    dpP0.Y = P1.Y

                    AddLineBP(P1, dpP0)
                    AddLineBP(dpP0, P2Center)
                    AddLineBP(P2Center, SsYokePt)
            End Select

            ' P0R and P0L are the two fold lines of the first pleat, each carried straight down to
            ' hem level.
            P0R.X = P0.X
            P0R.Y = CfHem.Y
            Call DrawMarkings(P0, P0R)

            dpP0.X = P0.X - (dX * 2)
            dpP0.Y = P0.Y
            P0L.X = dpP0.X
            P0L.Y = CfHem.Y
            Call DrawMarkings(P0L, dpP0)

            ' P0Center is overwritten with the hem-level midpoint between the folds, so the
            ' shaped-edge centre is lost after this call; the pleat centre line then runs from
            ' there up to the top edge.
            Call LocateMid(P0R, P0L, P0Center)

            dpP0.X = (P0Center.X)
            dpP0.Y = P0.Y
            Call DrawPleatCenter(P0Center, dpP0)

            ' The second pleat's folds use the already-shifted P1, so they sit one gap further
            ' along than the raw split point.
            P1R.X = P1.X
            P1R.Y = CfHem.Y
            Call DrawMarkings(P1, P1R)

            dpP0.X = P1.X - (dX * 2)
            dpP0.Y = P1.Y
            P1L.X = dpP0.X
            P1L.Y = CfHem.Y
            Call DrawMarkings(P1L, dpP0)

            Call LocateMid(P1R, P1L, P1Center)

            dpP0.X = P1Center.X
            dpP0.Y = P1.Y
            Call DrawPleatCenter(P1Center, dpP0)

            ' The side seam drops straight from the shifted side point to Y 0, so the side hem
            ' includes both pleat openings.
            FSideHem.X = SsYokePt.X
            FSideHem.Y = 0

            AddLineBP(SsYokePt, FSideHem)

            DrawHemline(FSideHem, CfHem)
            ' The recorded hemline adds gdFHemlineExt to the drawn length; for example, a drawn
            ' length of 17 with an extension of 1 records 18.
            gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0 Then
                Call DrawStraightFrontHemline(FSideHem)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = -6
            dpP0.Y = yoke_pt.Y - 2
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            ' This call must follow the panel drawing, because the yoke routine reads
            ' gdFYokeLength set above.
            Call DecoDoubleYokeFront()

        Catch ex As Exception

            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Mirrors the front for the back panel on layer 2, with offsets in the opposite X direction;
    ''' it has no Try block, so exceptions go to the caller.
    ''' </summary>
    Friend Sub DecoDoubleYokeSkirtBack()

        Dim dX As Double = udtSetting.PleatWidth
        Dim yoke_width As Double
        Dim yoke_pt As Point2d

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' yoke_width is only passed on to DecoDoubleYokeBack; the yoke line just below uses the
        ' module-level dYokeDepth set by the front routine.
        yoke_width = udtSetting.LYokeDepth

        yoke_pt.X = CbWaistPt.X
        yoke_pt.Y = BSideHip.Y - dYokeDepth / 2

        SsYokePt.X = BSideHip.X
        SsYokePt.Y = yoke_pt.Y

        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' The length is measured along the top edge to SsYokePt, as on the front.
        gdBYokeLength = LINELENGTH(yoke_pt, SsYokePt) 'measure length from key pt to side yoke pt

        dPointWidth = gdBYokeLength * 0.33

        ' Only styles 1 and 2 set the height here; any other style leaves dPointHeight as it was
        ' last set.
        Select Case udtStyle.PanelStyle
            Case 1
                dPointHeight = 2
            Case 2
                dPointHeight = 1
        End Select

        Call Locate(yoke_pt, SsYokePt, dPointWidth, P0)
        Call Locate(yoke_pt, SsYokePt, dPointWidth * 2, P1)

        Call Locate(yoke_pt, SsYokePt, dPointWidth / 2, P0Center)
        Call Locate(yoke_pt, SsYokePt, ((dPointWidth * 2) - (dPointWidth / 2)), P1Center)
        Call Locate(yoke_pt, SsYokePt, ((dPointWidth * 2) + (dPointWidth / 2)), P2Center)

        'add bottom points
        Call DrawMarkings(yoke_pt, CbHem)

        ' The centre-back extension goes the opposite way from the front, to yoke_pt.X - dX.
        dpP0.X = yoke_pt.X - dX
        dpP0.Y = yoke_pt.Y

        AddLineBP(yoke_pt, dpP0)

        dpP1.X = yoke_pt.X - dX
        dpP1.Y = CbHem.Y

        Call DrawHemline(CbHem, dpP1)
        Call DrawMarkings(dpP0, dpP1)

        'draw seam allowance on pleats and hemline
        If udtSetting.SeamAll > 0 Then
            Call DrawVerticalCenterSeams(dpP0, udtSetting.SeamAll, True, 1)
            Call DrawVerticalCenterSeams(dpP1, udtSetting.HemWidth, False, 1)

            'add hem seam line
            dpP0.X = yoke_pt.X
            dpP0.Y = CbHem.Y - udtSetting.HemWidth

            dpP1.X = yoke_pt.X - dX
            dpP1.Y = CbHem.Y - udtSetting.HemWidth

            Call DrawHemline(dpP0, dpP1)
        End If

        Select Case udtStyle.PanelStyle

            Case 2
                P0Center.Y = P0Center.Y - dPointHeight
                P1Center.Y = P1Center.Y - dPointHeight
                P2Center.Y = P2Center.Y - dPointHeight

                ' Pleat gaps add +2 * dX per pleat, so the side point ends up 4 * dX further
                ' along, mirroring the front's subtraction.
                P1.X = P1.X + dX * 2
                P1Center.X = P1Center.X + dX * 2
                P2Center.X = P2Center.X + (dX * 4)

                SsYokePt.X = SsYokePt.X + (dX * 4)

                AddArcBP(yoke_pt, P0Center, P0)

                dpP0.X = P0.X + (dX * 2)

                dpP0.Y = P0.Y
                AddLineBP(P0, dpP0)

                AddArcBP(dpP0, P1Center, P1)

                dpP0.X = P1.X + (dX * 2)
                dpP0.Y = P1.Y

                AddLineBP(P1, dpP0)
                AddArcBP(dpP0, P2Center, SsYokePt)

            Case Else

                P0Center.Y = P0Center.Y + dPointHeight
                P1Center.Y = P1Center.Y + dPointHeight
                P2Center.Y = P2Center.Y + dPointHeight

                P1.X = P1.X + dX * 2
                P1Center.X = P1Center.X + dX * 2
                P2Center.X = P2Center.X + (dX * 4)

                SsYokePt.X = SsYokePt.X + (dX * 4)

                AddLineBP(yoke_pt, P0Center)
                AddLineBP(P0Center, P0)

                dpP0.X = P0.X + (dX * 2)

                dpP0.Y = P0.Y
                AddLineBP(P0, dpP0)

                AddLineBP(dpP0, P1Center)
                AddLineBP(P1Center, P1)

                dpP0.X = P1.X + (dX * 2)
                dpP0.Y = P1.Y

                AddLineBP(P1, dpP0)
                AddLineBP(dpP0, P2Center)
                AddLineBP(P2Center, SsYokePt)

        End Select

        ' The fold lines run at P0 and at P0 + 2 * dX, and the pleat centre lies midway between
        ' them at hem level.
        P0R.X = P0.X
        P0R.Y = CbHem.Y
        Call DrawMarkings(P0, P0R)

        dpP0.X = P0.X + (dX * 2)
        dpP0.Y = P0.Y
        P0L.X = dpP0.X
        P0L.Y = CbHem.Y
        Call DrawMarkings(P0L, dpP0)

        Call LocateMid(P0R, P0L, P0Center)

        dpP0.X = (P0Center.X)
        dpP0.Y = P0.Y
        Call DrawPleatCenter(P0Center, dpP0)

        P1R.X = P1.X
        P1R.Y = CbHem.Y
        Call DrawMarkings(P1, P1R)

        dpP0.X = P1.X + (dX * 2)
        dpP0.Y = P1.Y
        P1L.X = dpP0.X
        P1L.Y = CbHem.Y
        Call DrawMarkings(P1L, dpP0)

        Call LocateMid(P1R, P1L, P1Center)

        dpP0.X = P1Center.X
        dpP0.Y = P1.Y
        Call DrawPleatCenter(P1Center, dpP0)

        ' The back side seam drops straight to Y 0 from the side point after both shifts.
        BSideHem.X = SsYokePt.X
        BSideHem.Y = 0

        AddLineBP(SsYokePt, BSideHem)

        DrawHemline(BSideHem, CbHem)
        gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            Call DrawStraightBackHemline(BSideHem)
            Call AddSeams(112, colLBack, True)
        End If

        ' The label X is based on gdBodyWidth, not on the points drawn here.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = yoke_pt.Y - 2
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)


        ' Moves piece 112 by 18 plus four pleat widths in -X, so wider pleats push it further; a
        ' pleat width of 1 gives -22.
        dpP0.X = -(18 + (udtSetting.PleatWidth * 4))
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

        ' Must come last: DecoDoubleYokeBack reads gdBYokeLength, which is set above.
        Call DecoDoubleYokeBack(yoke_width)

    End Sub

    ''' <summary>
    ''' Draws the front upper yoke (layer 9, piece 131) from waist to hip and the lower yoke (layer
    ''' 11, piece 133) from hip to the skirt's top edge.
    ''' </summary>
    Private Sub DecoDoubleYokeFront()

        Call GetLayer(iLayerNum, colLayerColor, 9)
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        Call GetSkirtYokeFrontHemline(CfWaistPt, FSideHip, CfHem, FSideHem)

        ' Waist styles 2, 3, 5 and 12 get a casing, styles 1, 4, 6, 10 and 11 get one dart, and
        ' any other value draws neither.
        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12
                Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

            Case 1, 4, 6, 10, 11

                ' Skirts with darts - 08/30/05
                Call DrawOneFrontSkirtDart()
        End Select

        ' This local hides the module-level dYokeDepth, so nothing set here changes what the back
        ' skirt reads.
        Dim dYokeDepth As Double = udtSetting.LYokeDepth

        Dim ty_pt As Point2d
        ty_pt.X = 0
        ' ty_pt is the lower yoke's bottom, at the same height as the skirt's top edge; by_pt is
        ' the hip line shared by both yokes.
        ty_pt.Y = FSideHip.Y - (dYokeDepth / 2)

        Dim by_pt As Point2d
        by_pt.X = 0
        by_pt.Y = FSideHip.Y

        FMidHip.X = FSideHip.X
        ' The side curve from waist to hip passes through a point 0.25 above the side hip point.
        FMidHip.Y = FSideHip.Y + 0.25

        Dim c_pt As Point2d
        c_pt.X = FSideHip.X
        c_pt.Y = by_pt.Y

        Dim ny_pt As Point2d
        ny_pt.X = FSideHip.X
        ny_pt.Y = ty_pt.Y

        ' CfHem is overwritten to mark the lower yoke's bottom, and this module field keeps that Y
        ' after the routine returns.
        CfHem.Y = ty_pt.Y

        Call GetLayer(iLayerNum, colLayerColor, 9)
        Call DrawCF(CfWaistPt, by_pt)

        If udtSetting.SeamAll > 0 Then
            Call DrawVerticalCenterSeams(CfWaistPt, udtSetting.SeamAll, True, 1)
            Call DrawVerticalCenterSeams(by_pt, udtSetting.SeamAll, False, 1.5)
        End If

        AddArcBP(FSideWaist, FMidHip, FSideHip)
        Call RectangleMarking(FSideHip)

        'draw two pleats
        dPointWidth = gdFYokeLength * 0.33

        Select Case udtStyle.PanelStyle
            Case 2
                dPointHeight = 1
            Case Else
                dPointHeight = 2
        End Select


        ' The seam between the yokes uses the same section widths as the skirt top but has no
        ' pleat gaps, so it ends at the unshifted side point.
        Call Locate(by_pt, c_pt, dPointWidth, P0)
        Call Locate(by_pt, c_pt, dPointWidth * 2, P1)

        Call Locate(by_pt, c_pt, dPointWidth / 2, P0Center)
        Call Locate(by_pt, c_pt, ((dPointWidth * 2) - (dPointWidth / 2)), P1Center)
        Call Locate(by_pt, c_pt, ((dPointWidth * 2) + (dPointWidth / 2)), P2Center)

        Select Case udtStyle.PanelStyle
            Case 2
                P0Center.Y = P0Center.Y - dPointHeight
                P1Center.Y = P1Center.Y - dPointHeight
                P2Center.Y = P2Center.Y - dPointHeight

                AddArcBP(by_pt, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, c_pt)
            Case Else

                P0Center.Y = P0Center.Y + dPointHeight
                P1Center.Y = P1Center.Y + dPointHeight
                P2Center.Y = P2Center.Y + dPointHeight

                AddLineBP(by_pt, P0Center)
                AddLineBP(P0Center, P0)

                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)

                AddLineBP(P1, P2Center)

                AddLineBP(P2Center, c_pt)

        End Select


        ' On layer 11 the lower yoke's top edge redraws the same hip seam with the centres already
        ' offset, so both yokes meet along an identical shape.
        Call GetLayer(iLayerNum, colLayerColor, 11)
        Call DrawCF(by_pt, ty_pt)

        If udtSetting.SeamAll > 0 Then
            Call DrawVerticalCenterSeams(by_pt, udtSetting.SeamAll, True, 1.5)
            Call DrawVerticalCenterSeams(ty_pt, udtSetting.SeamAll, False, 1.5)
        End If

        Call AddLineBP(FSideHip, ny_pt)
        Call RectangleMarking(FSideHip)

        Select Case udtStyle.PanelStyle
            Case 2

                AddArcBP(by_pt, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, c_pt)
            Case Else
                AddLineBP(by_pt, P0Center)
                AddLineBP(P0Center, P0)

                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)

                AddLineBP(P1, P2Center)

                AddLineBP(P2Center, c_pt)
        End Select


        ' The lower yoke's bottom repeats the shape along the ty line, matching the skirt's top
        ' edge section by section but without the pleat gaps.
        Call Locate(ty_pt, ny_pt, dPointWidth, P0)
        Call Locate(ty_pt, ny_pt, dPointWidth * 2, P1)

        Call Locate(ty_pt, ny_pt, dPointWidth / 2, P0Center)
        Call Locate(ty_pt, ny_pt, ((dPointWidth * 2) - (dPointWidth / 2)), P1Center)
        Call Locate(ty_pt, ny_pt, ((dPointWidth * 2) + (dPointWidth / 2)), P2Center)

        Select Case udtStyle.PanelStyle
            Case 2
                P0Center.Y = P0Center.Y - dPointHeight
                P1Center.Y = P1Center.Y - dPointHeight
                P2Center.Y = P2Center.Y - dPointHeight

                AddArcBP(ty_pt, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, ny_pt)
            Case Else

                P0Center.Y = P0Center.Y + dPointHeight
                P1Center.Y = P1Center.Y + dPointHeight
                P2Center.Y = P2Center.Y + dPointHeight

                AddLineBP(ty_pt, P0Center)
                AddLineBP(P0Center, P0)

                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)

                AddLineBP(P1, P2Center)
                AddLineBP(P2Center, ny_pt)

        End Select


        ' Seams are added for the upper yoke (131) and the lower yoke (133) only when a seam
        ' allowance is set.
        If udtSetting.SeamAll > 0 Then Call AddSeams(131, colYFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(133, colYSFront, True)

        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = CfWaistPt.Y - 1
        gsPieceName = "Upper Yoke Front"
        Call DrawText(dpP0, 131)

        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = by_pt.Y - 1
        gsPieceName = "Lower Yoke Front"
        Call DrawText(dpP0, 133)

        ' The upper yoke moves 8 and the lower yoke moves 4 in Y, so the stacked pieces separate.
        dpP0.X = 0
        dpP0.Y = 8
        Call SeparatePieces(131, dpP0)

        dpP0.X = 0
        dpP0.Y = 4
        Call SeparatePieces(133, dpP0)


    End Sub
    ''' <summary>
    ''' Draws the back upper yoke (layer 10, piece 132) and lower yoke (layer 12, piece 134); the
    ''' depth comes from the dYokeWidth parameter rather than the module field.
    ''' </summary>
    Private Sub DecoDoubleYokeBack(ByVal dYokeWidth As Double)

        Call GetLayer(iLayerNum, colLayerColor, 10)

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        Call GetSkirtYokeBackHemline(CbWaistPt, BSideHip, CbHem, BSideHem)
        ' The back waist styles differ from the front: style 4 draws an elastic-waist arc instead
        ' of a dart, and style 7 gets a dart here.
        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 1, 6, 7, 10, 11
                ' Skirts with darts - 08/30/05
                Call DrawOneBackSkirtDart()
            Case 4
                'Elastic waist
                dpP0.X = CbWaistPt.X + BCwd
                dpP0.Y = CbWaistPt.Y - 0.01
                AddArcBP(CbWaistPt, dpP0, BSideWaist)
                gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)

        End Select

        Dim ty_pt As Point2d
        ty_pt.X = CbWaistPt.X
        ' Uses the passed yoke width, so the lower yoke's bottom matches a skirt top only when
        ' this equals dYokeDepth.
        ty_pt.Y = BSideHip.Y - (dYokeWidth / 2)

        Dim by_pt As Point2d
        by_pt.X = CbWaistPt.X
        by_pt.Y = BSideHip.Y

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        Dim c_pt As Point2d
        c_pt.X = BSideHip.X
        c_pt.Y = by_pt.Y

        Dim ny_pt As Point2d
        ny_pt.X = BSideHip.X
        ny_pt.Y = ty_pt.Y

        ' CbHem is overwritten to mark the lower yoke's bottom, which is where the second DrawCB
        ' ends.
        CbHem.Y = ty_pt.Y

        Call GetLayer(iLayerNum, colLayerColor, 10)
        Call DrawCB(by_pt, CbWaistPt)

        If udtSetting.SeamAll > 0 Then
            Call DrawVerticalCenterSeams(CbWaistPt, udtSetting.SeamAll, True, 1)
            Call DrawVerticalCenterSeams(by_pt, udtSetting.SeamAll, False, 1)
        End If

        AddArcBP(BSideWaist, BMidHip, BSideHip)
        Call RectangleMarking(BSideHip)

        'draw two pleats
        dPointWidth = gdBYokeLength * 0.33

        Select Case udtStyle.PanelStyle
            Case 2
                dPointHeight = 1
            Case Else
                dPointHeight = 2
        End Select

        Call Locate(by_pt, c_pt, dPointWidth, P0)
        Call Locate(by_pt, c_pt, dPointWidth * 2, P1)

        Call Locate(by_pt, c_pt, dPointWidth / 2, P0Center)
        Call Locate(by_pt, c_pt, ((dPointWidth * 2) - (dPointWidth / 2)), P1Center)
        Call Locate(by_pt, c_pt, ((dPointWidth * 2) + (dPointWidth / 2)), P2Center)

        Select Case udtStyle.PanelStyle
            Case 2
                P0Center.Y = P0Center.Y - dPointHeight
                P1Center.Y = P1Center.Y - dPointHeight
                P2Center.Y = P2Center.Y - dPointHeight

                AddArcBP(by_pt, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                ' The upper yoke's bottom ends at BSideHip, which has the same coordinates as
                ' c_pt.
                AddArcBP(P1, P2Center, BSideHip)
            Case Else

                P0Center.Y = P0Center.Y + dPointHeight
                P1Center.Y = P1Center.Y + dPointHeight
                P2Center.Y = P2Center.Y + dPointHeight

                AddLineBP(by_pt, P0Center)
                AddLineBP(P0Center, P0)

                Call AddLineBP(P0, P1Center)
                Call AddLineBP(P1Center, P1)

                Call AddLineBP(P1, P2Center)

                AddLineBP(P2Center, BSideHip)

        End Select


        ' Layer 12 holds the lower back yoke; its top edge reuses the offset centres so it matches
        ' the upper yoke.
        Call GetLayer(iLayerNum, colLayerColor, 12)

        Call DrawCB(by_pt, CbHem)

        Call AddLineBP(BSideHip, ny_pt)
        Call RectangleMarking(BSideHip)

        If udtSetting.SeamAll > 0 Then
            Call DrawVerticalCenterSeams(by_pt, udtSetting.SeamAll, True, 1)
            Call DrawVerticalCenterSeams(ty_pt, udtSetting.SeamAll, False, 1)
        End If

        Select Case udtStyle.PanelStyle
            Case 2
                AddArcBP(by_pt, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, c_pt)
            Case Else
                AddLineBP(by_pt, P0Center)
                AddLineBP(P0Center, P0)

                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)

                AddLineBP(P1, P2Center)

                AddLineBP(P2Center, c_pt)
        End Select


        ' The bottom edge is laid out afresh along the ty line with the same section widths.
        Call Locate(ty_pt, ny_pt, dPointWidth, P0)
        Call Locate(ty_pt, ny_pt, dPointWidth * 2, P1)

        Call Locate(ty_pt, ny_pt, dPointWidth / 2, P0Center)
        Call Locate(ty_pt, ny_pt, ((dPointWidth * 2) - (dPointWidth / 2)), P1Center)
        Call Locate(ty_pt, ny_pt, ((dPointWidth * 2) + (dPointWidth / 2)), P2Center)

        Select Case udtStyle.PanelStyle
            Case 2
                P0Center.Y = P0Center.Y - dPointHeight
                P1Center.Y = P1Center.Y - dPointHeight
                P2Center.Y = P2Center.Y - dPointHeight

                AddArcBP(ty_pt, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, ny_pt)
            Case Else
                P0Center.Y = P0Center.Y + dPointHeight
                P1Center.Y = P1Center.Y + dPointHeight
                P2Center.Y = P2Center.Y + dPointHeight

                AddLineBP(ty_pt, P0Center)
                AddLineBP(P0Center, P0)

                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)

                AddLineBP(P1, P2Center)

                AddLineBP(P2Center, ny_pt)
        End Select

        If udtSetting.SeamAll > 0 Then Call AddSeams(132, colYBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(134, colYSBack, True)

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Upper Yoke Back"
        Call DrawText(dpP0, 132)

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = by_pt.Y - 1
        gsPieceName = "Lower Yoke Back"
        Call DrawText(dpP0, 134)

        ' These use the same X offset as the back skirt panel, with a Y of 8 for the upper yoke
        ' and 4 for the lower yoke.
        dpP0.X = -(18 + (udtSetting.PleatWidth * 4))
        dpP0.Y = 8
        Call SeparatePieces(132, dpP0)

        dpP0.X = -(18 + (udtSetting.PleatWidth * 4))
        dpP0.Y = 4
        Call SeparatePieces(134, dpP0)

    End Sub

End Module
