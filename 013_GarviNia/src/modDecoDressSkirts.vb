''' <summary>
''' Drafts front and back pattern pieces for a range of decorative skirt styles and adds them to the
''' active CAD drawing as lines, arcs, markings, seams and labels. Most routines follow the same
''' path. They pick a layer with modMarkings.GetLayer and read hip widths and side waist/hip points
''' from the dart and drop-skirt modules. They compute the hemline, derive the style's own points,
''' and draw them through modFunctionCalls and modMarkings. Last, they add seams, a label and a
''' SeparatePieces move, all keyed by the same layer number. Every point lives in module-level
''' fields shared by all routines, so a field a routine reads but does not assign holds whatever an
''' earlier routine left there. Several routines also write shared settings or global lengths
''' (udtSetting.LYokeDepth, gdFHemline, gdFYokeLength) that later routines read, so the order of
''' front and back calls matters.
''' </summary>
Module modDecoDressSkirts

    ''' <summary>
    ''' Passed with colLayerColor to modMarkings.GetLayer, then handed on to seam, label and
    ''' separation helpers. Whatever these two hold is the layer of the most recent GetLayer call,
    ''' so a GetLayer placed between a drawing step and its seam call changes which layer receives
    ''' the seams.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As Color

    Dim HemAllowance As Double

    ''' <summary>
    ''' General scratch points reused for unrelated jobs: arc middle points, hem allowance starts,
    ''' label anchors and SeparatePieces offsets. Each step overwrites the previous value, so read
    ''' them only right after they are set.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d

    ''' <summary>
    ''' Side waist points filled by the drop-skirt helpers. Several routines then overwrite them,
    ''' e.g. the flared hip yoke lowers them by half the yoke depth, and the chevron routines reuse
    ''' them at other depths.
    ''' </summary>
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d

    ''' <summary>
    ''' Centre front and centre back waist points. Some routines set them, e.g. the back to X
    ''' -gdBodyWidth. Others, such as the front godet and eight-panel front, only read them, so they
    ''' inherit the value left by a previous routine (zero if none has run).
    ''' </summary>
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d

    ''' <summary>
    ''' Hip points at the side seam. Several routines move them in place, e.g. up to yoke depth or
    ''' up by 1. Later routines that read them without refetching see the moved values.
    ''' </summary>
    Dim BSideHip As Point2d
    Dim FSideHip As Point2d

    Dim FSideHem As Point2d
    ''' <summary>
    ''' Middle points for three-point side arcs, normally placed a quarter inch above the hip point
    ''' so the waist-to-hip curve bows slightly outward.
    ''' </summary>
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d

    ''' <summary>
    ''' Front and back hip widths filled by modDartCalculations.GetHip. They serve as the horizontal
    ''' width of the front and back skirt pieces, e.g. front from CF at X 0 to side at X -FHip.
    ''' </summary>
    Dim FHip As Double
    Dim BHip As Double

    ''' <summary>
    ''' Hem points. CfHem and CbHem come from the hemline calculators, but some routines shift their
    ''' X in place, e.g. the inset panel moves CfHem to the panel edge. That shift persists for
    ''' later routines in this module.
    ''' </summary>
    Dim FCenterHem As Point2d
    Dim CfHem As Point2d
    Dim CbHem As Point2d
    Dim BSideHem As Point2d

    ''' <summary>
    ''' Filled by the dart-point calculators in the side-pleat and gathered routines. DartPt1 is
    ''' then repositioned from the dart position settings.
    ''' </summary>
    Dim LDart1 As Point2d
    Dim RDart1 As Point2d
    Dim DartPt1 As Point2d

    ''' <summary>
    ''' Shared length scratch value. DecoSideTrainFront and DecoSideTrainBack read the value left by
    ''' their caller (the side-waist-to-hem length) instead of computing their own.
    ''' </summary>
    Dim LegLength As Double


    ''' <summary>
    ''' Angle in radians. VB is case-insensitive, so the DAngle used in the flare routines is this
    ''' same field. Front routines pass it negated and back routines pass it positive, so the flare
    ''' opens outward on both sides.
    ''' </summary>
    Dim dAngle As Double
    ''' <summary>
    ''' Half or full yoke depth used by the godet routines. The flared hip yoke routines declare a
    ''' local of the same name that hides this field.
    ''' </summary>
    Dim dYokeDepth As Double

    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d

    ''' <summary>
    ''' Midpoints and V tips for pleats, panels and train arcs. P0Center set by a side-train routine
    ''' is read again by its DecoSideTrain helper, so the helper must follow the routine that sets
    ''' it.
    ''' </summary>
    Dim P0Center As Point2d
    Dim P1Center As Point2d
    Dim P2Center As Point2d
    Dim P3Center As Point2d
    Dim P4Center As Point2d
    Dim P5Center As Point2d

    ''' <summary>
    ''' Left and right points of each pleat, step or panel edge. Their meaning depends on the
    ''' routine: stepped yoke stair corners, pleat openings, or insert tops.
    ''' </summary>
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

    ''' <summary>
    ''' Result of gActiveCAD.Last. XData is attached only when it is True, i.e. when a last entity
    ''' handle was obtained.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Insert and godet corner points. CenterPt0/1 also serve as the bottom of the side insert
    ''' lines.
    ''' </summary>
    Dim CenterPt0 As Point2d
    Dim CenterPt1 As Point2d
    Dim CenterHemPt0 As Point2d

    Dim SidePt0 As Point2d
    Dim SidePt1 As Point2d
    Dim SidePt2 As Point2d

    Dim SideHemPt0 As Point2d
    Dim SideHemPt1 As Point2d

    ''' <summary>
    ''' Yoke line end points at CF, side seam and CB. DecoSideTrainFront and DecoSideTrainBack read
    ''' CfYokePt and CbYokePt as left by their callers.
    ''' </summary>
    Dim CfYokePt As Point2d
    Dim SsYokePt As Point2d
    Dim CbYokePt As Point2d
    '-----------------------------------------------------------------
    'PURPOSE: Draw a Inset Skirt Panel Front
    'Code 71
    Friend Sub DressInsetPanelSkirtFront()

        ' Draws two front pieces. The side piece runs from the yoke down to the hem between a
        ' vertical edge at half the front hip and the side hem. The inset panel spans from that
        ' edge to a point 0.75 of FHip right of CF. Layer index 1 is used first, then index 3. Any
        ' exception is passed to GeneralError with this routine's name, and the steps already
        ' drawn are not removed here.
        Try

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            modDartCalculations.GetHip(FHip, BHip)

            ' Width of the panel to the right of CF: 1.5 times half the front hip. Example: FHip
            ' 10 gives 7.5.
            Dim dHipDepth = (FHip / 2) * 1.5

            ' The CF waist is placed at the origin before the yoke is measured from it.
            CfWaistPt.X = 0
            CfWaistPt.Y = 0
            CfYokePt.X = CfWaistPt.X
            ' Y grows upward, so subtracting places the yoke below the waist. Example: LYokeDepth
            ' 4 puts CfYokePt at (0, -4).
            CfYokePt.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            modMarkings.DrawCF(CfWaistPt, CfYokePt)


            ' WaistFit 2 gives a straight side seam from the global side waist to the hip. Any
            ' other value draws an arc through a point a quarter inch above the hip, so the seam
            ' bows slightly.
            Select Case udtStyle.WaistFit
                Case 2
                    'Concave Waist
                    modFunctionCalls.AddLineBP(gdpFSideWaist, FSideHip)

                Case Else
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 1 / 4
                    modFunctionCalls.AddArcBP(gdpFSideWaist, FMidHip, FSideHip)
            End Select


            ' Vertical edge of the side piece, half the front hip left of CF on the yoke line.
            ' Example: FHip 10 gives X -5.
            SsYokePt.X = CfYokePt.X - (FHip / 2)
            SsYokePt.Y = CfYokePt.Y

            ' Dropping straight to the hem Y keeps this panel edge vertical.
            FCenterHem.X = SsYokePt.X
            FCenterHem.Y = CfHem.Y

            modFunctionCalls.AddLineBP(CfYokePt, SsYokePt)
            modFunctionCalls.AddLineBP(SsYokePt, FCenterHem)

            modMarkings.FilledRectangleMarking(FSideHip)
            modFunctionCalls.AddLineBP(FSideHip, FSideHem)
            modFunctionCalls.AddLineBP(FCenterHem, FSideHem)

            ' The hem allowance starts SeamAll to the right of the panel edge, and is drawn only
            ' when a seam allowance is set.
            dpP0.X = FCenterHem.X + udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y

            If udtSetting.SeamAll > 0 Then
                modDrawHemAllowances.DrawStraightFrontHemAllowance(False, dpP0, FSideHem)
            End If

            ' The remaining geometry is the inset panel itself, on layer index 3.
            modMarkings.GetLayer(iLayerNum, colLayerColor, 3)

            ' Right edge of the inset panel, dHipDepth right of CF on the yoke line. Example: FHip
            ' 10 gives X 7.5.
            P0R.X = CfYokePt.X + dHipDepth
            P0R.Y = CfYokePt.Y

            ' Moves the shared CfHem to the panel's right edge, so the hemline drawn below runs
            ' from the side piece edge (-5) to 7.5, a 12.5 wide hem for FHip 10. Later users of
            ' CfHem see this X.
            CfHem.X = P0R.X

            modMarkings.DrawMarkings(P0R, CfHem)
            modFunctionCalls.AddLineBP(SsYokePt, P0R)

            modFunctionCalls.AddLineBP(SsYokePt, FCenterHem)
            modMarkings.DrawHemline(FCenterHem, CfHem)

            'Add Hem Allowance
            If udtSetting.SeamAll > 0 Then
                modDrawHemAllowances.DrawStraightFrontHemAllowance(False, CfHem, FCenterHem)
            End If

            'Horiz. Seam Allowance
            If (udtSetting.SeamAll > 0) Then
                ' Vertical seam allowance along the panel's right edge, starting at the yoke
                ' point.
                modMarkings.DrawVerticalCenterSeams(P0R, udtSetting.SeamAll, True, 1)
            End If

            If (udtSetting.SeamAll > 0) Then
                ' Seam allowances are added to layer 101, the same number used for the label and
                ' the separation below.
                modMarkings.AddSeams(101, colUCFront, True)
            End If

            ' Label anchor 3 left of CF and 2 below the yoke line.
            dpP0.X = -3.0
            dpP0.Y = CfYokePt.Y - 2.0
            gsPieceName = "Skirt Front Inset Panel"
            modText.DrawText(dpP0, 101)

            dpP0.X = 5.0
            dpP0.Y = -5.0
            ' Moves everything on layer 101 by the offset (5, -5) so the piece stands apart from
            ' the others.
            SeparatePieces(101, dpP0)

        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '----------------------------------------------------------------------------
    'Code 71
    'PURPOSE: Draw a Stepped Skirt Yoke Front
    Friend Sub DressSteppedSkirtYokeFront()

        ' Builds a yoke whose lower edge is a three-step staircase and a skirt whose top is the
        ' matching staircase. The stair edge is drawn on layer index 1 for the yoke, index 3 for a
        ' copy, and index 7 for the skirt, which then runs straight down to the hem. Seams go to
        ' 101 and 102, and exceptions go to GeneralError.
        Try

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            modDartCalculations.GetHip(FHip, BHip)

            ' Writes the shared yoke depth setting. This routine and any routine run after it see
            ' 8, e.g. the stepped back reads it to place its yoke.
            udtSetting.LYokeDepth = 8

            ' A point at CF on the side waist's level, so the length is the horizontal waist
            ' width. Example: side waist at X -9 gives LegLength 9.
            dpP0.X = 0
            dpP0.Y = gdpFSideWaist.Y

            LegLength = modCalc.LINELENGTH(dpP0, gdpFSideWaist)

            ' Yoke Three tier Draft:
            'six lines:-Div. By 6:-
            Dim LegDiv As Double

            ' The width is split into six equal runs; three are used as stair treads and the rest
            ' is the flat run to the side. Example: width 9 gives LegDiv 1.5.
            LegDiv = (LegLength / 6)

            CfYokePt.X = 0
            ' Yoke depth 8 places this reference point at Y -4, halfway down the yoke.
            CfYokePt.Y = -udtSetting.LYokeDepth + (udtSetting.LYokeDepth / 2)

            Dim Y2 As Point2d
            Y2.X = CfYokePt.X
            ' Top of the upper staircase, four runs above the reference. Example: -4 + 6 = 2.
            Y2.Y = CfYokePt.Y + (LegDiv * 4)

            ' Each pair of points steps LegDiv left then LegDiv down. With LegDiv 1.5 the corners
            ' run X -1.5, -3, -4.5 and Y 2, 0.5, -1, -2.5.
            P0L.X = CfYokePt.X - LegDiv
            P0L.Y = Y2.Y

            P1R.X = P0L.X
            P1R.Y = Y2.Y - LegDiv

            P1L.X = P1R.X - LegDiv
            P1L.Y = P1R.Y

            P2R.X = P1L.X
            P2R.Y = P1L.Y - LegDiv

            P2L.X = P1L.X - LegDiv
            P2L.Y = P2R.Y

            P3R.X = P2L.X
            P3R.Y = P2L.Y - LegDiv


            Dim gdpFSideWaistY2 As Point2d

            ' Side point at the level of the last stair, so the flat run from P3R closes the
            ' staircase against the side seam.
            gdpFSideWaistY2.X = gdpFSideWaist.X
            gdpFSideWaistY2.Y = P3R.Y

            ''------------------------------------------------------------
            modFunctionCalls.AddLineBP(Y2, P0L)
            modFunctionCalls.AddLineBP(P0L, P1R)
            modFunctionCalls.AddLineBP(P1R, P1L)

            modFunctionCalls.AddLineBP(P1L, P2R)
            modFunctionCalls.AddLineBP(P2R, P2L)

            modFunctionCalls.AddLineBP(P2L, P3R)
            modFunctionCalls.AddLineBP(P3R, gdpFSideWaistY2)
            ' Side seam of the yoke from the side waist down to the bottom of the staircase.
            modFunctionCalls.AddLineBP(gdpFSideWaist, gdpFSideWaistY2)
            '-----------------------------------------------------
            If udtSetting.SeamAll > 0 Then
                ' Seam at the top of the upper staircase, on the fold side as passed by the False
                ' flag.
                modMarkings.DrawVerticalCenterSeams(Y2, udtSetting.SeamAll, False, 1)
            End If
            ' The same staircase is drawn again on layer index 3 so the matching edge exists on a
            ' second layer.
            modMarkings.GetLayer(iLayerNum, colLayerColor, 3)
            modFunctionCalls.AddLineBP(Y2, P0L)
            modFunctionCalls.AddLineBP(P0L, P1R)

            modFunctionCalls.AddLineBP(P1R, P1L)
            modFunctionCalls.AddLineBP(P1L, P2R)

            modFunctionCalls.AddLineBP(P2R, P2L)
            modFunctionCalls.AddLineBP(P2L, P3R)
            modFunctionCalls.AddLineBP(P3R, gdpFSideWaistY2)
            'CF-------------------------------------------------------------------------------------
            P0R.X = CfYokePt.X
            P0R.Y = CfYokePt.Y - (LegDiv * 4)

            P0L.X = CfYokePt.X - LegDiv
            P0L.Y = P0R.Y

            P1R.X = P0L.X
            P1R.Y = P0R.Y + LegDiv

            P1L.X = P1R.X - LegDiv
            P1L.Y = P1R.Y

            P2R.X = P1L.X
            P2R.Y = P1L.Y + LegDiv

            P2L.X = P1L.X - LegDiv
            P2L.Y = P2R.Y

            P3R.X = P2L.X
            P3R.Y = P2L.Y + LegDiv

            ' Side end of the skirt's stair edge, level with its top stair.
            SsYokePt.X = gdpFSideWaist.X
            SsYokePt.Y = P3R.Y

            modFunctionCalls.AddLineBP(P0R, P0L)
            modFunctionCalls.AddLineBP(P0L, P1R)
            modFunctionCalls.AddLineBP(P1R, P1L)

            modFunctionCalls.AddLineBP(P1L, P2R)
            modFunctionCalls.AddLineBP(P2R, P2L)

            modFunctionCalls.AddLineBP(P2L, P3R)
            modFunctionCalls.AddLineBP(P3R, SsYokePt)

            ' UClosure 0 or 5 marks the centre between the two staircases as CF and adds seams at
            ' both ends. Any other closure draws a plain centre line instead.
            Select Case udtStyle.UClosure
                Case 0, 5
                    modMarkings.DrawCF(Y2, P0R)
                    If (udtSetting.SeamAll > 0) Then
                        modMarkings.DrawVerticalCenterSeams(Y2, udtSetting.SeamAll, True, 1)
                    End If
                    If (udtSetting.SeamAll > 0) Then
                        modMarkings.DrawVerticalCenterSeams(P0R, udtSetting.SeamAll, False, 1)
                    End If
                Case Else
                    modFunctionCalls.AddLineBP(Y2, P0R)
            End Select

            ' Closes the side between the bottom of the yoke stairs and the top of the skirt
            ' stairs.
            modFunctionCalls.AddLineBP(gdpFSideWaistY2, SsYokePt)

            ' The no-seams flag is set only around the seam helper call and set back to Garment
            ' directly after it, so only that helper's geometry is drawn without seams.
            giComponentFlag = ComponentFlag.GarmentNoSeams

            ' Draws the skirt's centre seam from the stair top down to the hem on layer 102.
            modDressDropSkirts.DropSkirtFrontSeams(P0R, CfHem, 102, colUSFront)

            giComponentFlag = ComponentFlag.Garment

            '*******DRAW PLEATED SKIRT**************************
            modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
            modFunctionCalls.AddLineBP(P0R, P0L)
            modFunctionCalls.AddLineBP(P0L, P1R)

            modFunctionCalls.AddLineBP(P1R, P1L)
            modFunctionCalls.AddLineBP(P1L, P2R)

            modFunctionCalls.AddLineBP(P2R, P2L)
            modFunctionCalls.AddLineBP(P2L, P3R)
            modFunctionCalls.AddLineBP(P3R, SsYokePt)

            'Skirt 
            modFunctionCalls.AddLineBP(SsYokePt, FSideHem)

            giComponentFlag = ComponentFlag.GarmentNoSeams
            ' The hem shape is drawn with the no-seams flag, between the centre hem and the side
            ' hem.
            modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)
            giComponentFlag = ComponentFlag.Garment

            ' Seam at the skirt's stair top, on the opposite side from the yoke seam.
            If (udtSetting.SeamAll > 0) Then
                modMarkings.DrawVerticalCenterSeams(P0R, udtSetting.SeamAll, True, 1)
            End If

            If (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(101, colUCFront, True)
            End If

            If (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(102, colUSFront, True)
            End If

            ' Labels go 2 below the top of each piece.
            dpP0.X = -4.0
            dpP0.Y = Y2.Y - 2.0
            gsPieceName = "Yoke Front"
            modText.DrawText(dpP0, 101)

            dpP0.X = -4.0
            dpP0.Y = P0R.Y - 2.0
            gsPieceName = "Skirt Front"
            modText.DrawText(dpP0, 102)

            dpP0.X = 0
            dpP0.Y = -5.0
            ' The yoke moves 5 down and the skirt 10 down, separating the two pieces vertically.
            SeparatePieces(101, dpP0)

            dpP0.X = 0
            dpP0.Y = -10.0
            SeparatePieces(102, dpP0)


        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '---------------------------------------------------------------------------------
    'PURPOSE: Draw a Stepped Skirt Yoke Back
    '--------------------------------------------------------------------------
    'Code 71
    Friend Sub DressSteppedSkirtYokeBack()

        ' Back version of the stepped yoke, mirrored so the stairs run rightward from CB at X
        ' -gdBodyWidth toward the side. It uses layer indices 2, 4 and 8 and pieces 107 and 105.
        ' There is no Try block here, so an exception reaches the caller.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)

        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

        modDartCalculations.GetHip(FHip, BHip)


        ' Point at CB on the back side waist's level, so LegLength is the horizontal back waist
        ' width. Example: gdBodyWidth 20 and side X -11 give 9.
        dpP0.X = -gdBodyWidth
        dpP0.Y = gdpBSideWaist.Y

        LegLength = modCalc.LINELENGTH(dpP0, gdpBSideWaist)

        ' divide waist by 6 points
        Dim LegDiv As Double

        LegDiv = (LegLength / 6)

        CbYokePt.X = -gdBodyWidth
        ' Reads the shared yoke depth. If the stepped front ran first it is 8, giving Y -4.
        CbYokePt.Y = -udtSetting.LYokeDepth + (udtSetting.LYokeDepth / 2)

        Dim Y2 As Point2d
        Y2.X = CbYokePt.X
        Y2.Y = CbYokePt.Y + (LegDiv * 4)

        ' Stairs step +LegDiv toward the side, mirroring the front's leftward steps.
        P0L.X = CbYokePt.X + LegDiv
        P0L.Y = Y2.Y

        P1R.X = P0L.X
        P1R.Y = Y2.Y - LegDiv

        P1L.X = P1R.X + LegDiv
        P1L.Y = P1R.Y

        P2R.X = P1L.X
        P2R.Y = P1L.Y - LegDiv

        P2L.X = P1L.X + LegDiv
        P2L.Y = P2R.Y

        P3R.X = P2L.X
        P3R.Y = P2L.Y - LegDiv

        Dim gdpBSideWaistY2 As Point2d

        gdpBSideWaistY2.X = gdpBSideWaist.X
        ' Side point level with the last stair, closing the yoke's lower edge against the back
        ' side seam.
        gdpBSideWaistY2.Y = P3R.Y

        modFunctionCalls.AddLineBP(Y2, P0L)

        modFunctionCalls.AddLineBP(P0L, P1R)
        modFunctionCalls.AddLineBP(P1R, P1L)

        modFunctionCalls.AddLineBP(P1L, P2R)
        modFunctionCalls.AddLineBP(P2R, P2L)

        modFunctionCalls.AddLineBP(P2L, P3R)
        modFunctionCalls.AddLineBP(P3R, gdpBSideWaistY2)
        modFunctionCalls.AddLineBP(gdpBSideWaist, gdpBSideWaistY2)

        If udtSetting.SeamAll > 0 Then
            modMarkings.DrawVerticalCenterSeams(Y2, udtSetting.SeamAll, False, 1)
        End If

        ' Copy of the upper stair edge on layer index 4.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 4)

        modFunctionCalls.AddLineBP(Y2, P0L)

        modFunctionCalls.AddLineBP(P0L, P1R)
        modFunctionCalls.AddLineBP(P1R, P1L)

        modFunctionCalls.AddLineBP(P1L, P2R)
        modFunctionCalls.AddLineBP(P2R, P2L)

        modFunctionCalls.AddLineBP(P2L, P3R)
        modFunctionCalls.AddLineBP(P3R, gdpBSideWaistY2)

        'CB
        P0R.X = CbYokePt.X
        P0R.Y = CbYokePt.Y - (LegDiv * 4)

        P0L.X = CbYokePt.X + LegDiv
        P0L.Y = P0R.Y

        P1R.X = P0L.X
        P1R.Y = P0R.Y + LegDiv

        P1L.X = P1R.X + LegDiv
        P1L.Y = P1R.Y

        P2R.X = P1L.X
        P2R.Y = P1L.Y + LegDiv

        P2L.X = P1L.X + LegDiv
        P2L.Y = P2R.Y

        P3R.X = P2L.X
        P3R.Y = P2L.Y + LegDiv

        SsYokePt.X = gdpBSideWaist.X
        SsYokePt.Y = P3R.Y

        modFunctionCalls.AddLineBP(P0R, P0L)
        modFunctionCalls.AddLineBP(P0L, P1R)
        modFunctionCalls.AddLineBP(P1R, P1L)

        modFunctionCalls.AddLineBP(P1L, P2R)
        modFunctionCalls.AddLineBP(P2R, P2L)

        modFunctionCalls.AddLineBP(P2L, P3R)
        modFunctionCalls.AddLineBP(P3R, SsYokePt)

        ' Only BClosure 0 marks the centre as CB and adds seams at both ends. Other closures draw
        ' a plain line.
        Select Case udtStyle.BClosure
            Case 0
                modMarkings.DrawCB(Y2, P0R)
                If (udtSetting.SeamAll > 0) Then
                    modMarkings.DrawVerticalCenterSeams(Y2, udtSetting.SeamAll, True, 1)
                End If
                If (udtSetting.SeamAll > 0) Then
                    modMarkings.DrawVerticalCenterSeams(P0R, udtSetting.SeamAll, False, 1)
                End If
            Case Else

                modFunctionCalls.AddLineBP(Y2, P0R)
        End Select

        modFunctionCalls.AddLineBP(gdpBSideWaistY2, SsYokePt)

        giComponentFlag = ComponentFlag.GarmentNoSeams
        ' The back seam helper is given layer 105 while the no-seams flag is set.
        modDressDropSkirts.DressDropSkirtBackSeams(P0R, CbHem, 105, colUSBack)
        giComponentFlag = ComponentFlag.Garment

        '----DRAW PLEATED SKIRT-------
        modMarkings.GetLayer(iLayerNum, colLayerColor, 8)

        modFunctionCalls.AddLineBP(P0R, P0L)
        modFunctionCalls.AddLineBP(P0L, P1R)

        modFunctionCalls.AddLineBP(P1R, P1L)
        modFunctionCalls.AddLineBP(P1L, P2R)

        modFunctionCalls.AddLineBP(P2R, P2L)

        modFunctionCalls.AddLineBP(P2L, P3R)
        modFunctionCalls.AddLineBP(P3R, SsYokePt)
        modFunctionCalls.AddLineBP(SsYokePt, BSideHem)

        giComponentFlag = ComponentFlag.GarmentNoSeams
        modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)
        giComponentFlag = ComponentFlag.Garment

        If (udtSetting.SeamAll > 0) Then
            ' Seams on 107 (yoke) and 105 (skirt).
            modMarkings.AddSeams(107, colUCBack, True)
        End If

        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(105, colUSBack, True)
        End If

        ' Labels 2 inside CB. The yoke label is 6 above the skirt's stair top and the skirt label
        ' 2 below it.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = P0R.Y + 6
        gsPieceName = "Yoke Back"
        modText.DrawText(dpP0, 107)

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = P0R.Y - 2
        gsPieceName = "Skirt Back"
        modText.DrawText(dpP0, 105)

        ' Both back pieces shift by gdBackXOffset, the yoke 5 down and the skirt 10 down.
        dpP0.X = gdBackXOffset
        dpP0.Y = -5.0
        SeparatePieces(107, dpP0)

        dpP0.X = gdBackXOffset
        dpP0.Y = -10.0
        SeparatePieces(105, dpP0)

    End Sub
    '----------------------------------------------------------------------------------
    'PURPOSE: Draw one full piece drop Skirt Front, CF on fold
    'Code 91
    Friend Sub DressDropWrapAroundSkirtFront()

        ' Lays a front width, a back width, a second back width, a second front width and a facing
        ' side by side along negative X, forming one wrap piece. It adds a curved extension right
        ' of CF. Example with FHip 10 and BHip 11: side at -10, CB at -21, P0 at -32, P2 at -42,
        ' facing edge at -42 minus FacingWidth.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 7)

        modDartCalculations.GetHip(FHip, BHip)

        modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

        modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

        CfWaistPt.X = 0
        'Front Center BodyLine
        CfWaistPt.Y = FSideHip.Y

        ' Moves the shared side hip and hem to exactly one front width left of CF.
        FSideHip.X = -(FHip)
        FSideHem.X = FSideHip.X

        ' CB sits a front plus a back width from CF, at hip level.
        CbWaistPt.X = -(FHip + BHip)
        CbWaistPt.Y = FSideHip.Y   'Back Side 

        CbHem.X = CbWaistPt.X
        CbHem.Y = CfHem.Y

        Dim P0 As Point2d
        Dim P1 As Point2d
        Dim P2 As Point2d
        Dim P3 As Point2d

        ' P0 lies one back width beyond CB and P2 one front width further. Each pair drops
        ' vertically to the hem level.
        P0.X = CbWaistPt.X - BHip
        P0.Y = CfWaistPt.Y
        P1.X = P0.X
        P1.Y = CfHem.Y

        P2.X = P0.X - FHip
        P2.Y = CfWaistPt.Y
        P3.X = P2.X
        P3.Y = CfHem.Y

        ' Facing edge, FacingWidth beyond the last front width, running from hip level to the hem.
        P0R.X = P2.X - udtSetting.FacingWidth
        P0R.Y = P2.Y

        P0L.X = P0R.X
        P0L.Y = P3.Y

        ' Half a front width to the right of CF, at hip level: the start of the wrap extension.
        P1R.X = (FHip / 2)
        P1R.Y = FSideHip.Y

        P1L.X = P1R.X
        P1L.Y = CfHem.Y

        ' 45 degree from front waist to hip
        modCalc.LinePt(P1R, CfWaistPt, (FHip / 2), -(gd45Angle * 3), P2R)

        dpP0.X = CfWaistPt.X + 0.25
        dpP0.Y = CfWaistPt.Y
        modFunctionCalls.LocatePtArc(CfWaistPt, dpP0, P2R, FHip, P2R)

        'find midpoint between hips and hemline
        LegLength = modCalc.LINELENGTH(CfWaistPt, CfHem)
        modFunctionCalls.LocatePtArc(P2R, dpP0, CfWaistPt, LegLength / 2, P2L)

        'draw from hips to hemline
        modCalc.LinePt(P2R, P2L, (LegLength / 2), gdRAngle, P2L)
        ' The extension outline: an arc from CF to P2R, a straight edge down to P2L, and an arc
        ' from the CF hem back to P2L.
        modFunctionCalls.AddArcBP(CfWaistPt, dpP0, P2R)
        modFunctionCalls.AddLineBP(P2R, P2L)

        dpP1.X = CfHem.X + 0.25
        dpP1.Y = CfHem.Y
        modFunctionCalls.AddArcBP(CfHem, dpP1, P2L)

        'Line from Waist to Hips
        modFunctionCalls.AddLineBP(CfWaistPt, FSideHip)
        modFunctionCalls.AddLineBP(CfHem, FSideHem)

        ' CF marking from hip to hem with its text 0.125 right of CF and 3 below hip level.
        modMarkings.DrawCF(CfWaistPt, CfHem)

        dpP0.X = CfWaistPt.X + 0.125
        dpP0.Y = FSideHip.Y - 3
        modText.DrawCFText(dpP0)

        modFunctionCalls.AddLineBP(FSideHip, FSideHem)
        modMarkings.RectangleMarking(FSideHip)

        ' The CB and fold markings go on layer index 8.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 8)
        modMarkings.DrawMarkings(CbWaistPt, CbHem)

        dpP0.X = CbWaistPt.X + 0.125
        dpP0.Y = FSideHip.Y - 3
        modText.DrawCBText(dpP0)

        modFunctionCalls.AddLineBP(FSideHip, P0R)
        modFunctionCalls.AddLineBP(FSideHip, FSideHem)

        modMarkings.RectangleMarking(FSideHip)

        ' Markings at both extra widths, each with a rectangle at the top.
        modMarkings.DrawMarkings(P0, P1)
        modMarkings.RectangleMarking(P0)
        modMarkings.DrawMarkings(P2, P3)
        modMarkings.RectangleMarking(P2)

        ' Hem across the back widths to the facing, then the facing's outer edge.
        modFunctionCalls.AddLineBP(FSideHem, P0L)
        modFunctionCalls.AddLineBP(P0R, P0L)

        ' Seams on 109 (front) and 113 (back).
        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(109, colLSFront, True)
        End If

        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(113, colLSBack, True)
        End If

        '--------------------------------------------------------------------
        dpP0.X = -4.0
        dpP0.Y = FSideHip.Y - 3
        gsPieceName = "Skirt Front"
        modText.DrawText(dpP0, 109)

        dpP0.X = FSideHip.X - 4.0
        dpP0.Y = FSideHip.Y - 3.0
        gsPieceName = "Skirt Back"
        modText.DrawText(dpP0, 113)

        dpP0.X = 0.0
        dpP0.Y = -4.0
        SeparatePieces(109, dpP0)

        ' The back part moves half a front width left and 4 down.
        dpP0.X = -(FHip / 2)
        dpP0.Y = -4.0
        SeparatePieces(113, dpP0)

    End Sub
    '-------------------------------------------------------------------------------
    'PURPOSE Side Insert Skirt Front
    'Code 94
    Friend Sub DressSideInsertSkirtFront()

        ' Front with a side insert. A seam runs from the side hip to a point a third of the front
        ' hip toward CF, then drops to the hem, and its shape depends on PanelStyle. The main hem
        ' stops at that seam, and the insert's four corners go to SidePanelInsert. Exceptions go
        ' to GeneralError.
        Try

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDartCalculations.GetHip(FHip, BHip)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            ' Middle point a quarter inch above the hip, used by the convex side arc.
            FMidHip.Y = FSideHip.Y + 1 / 4

            Select Case udtStyle.WaistFit
                Case 2
                    'Concave Waist
                    modFunctionCalls.AddLineBP(gdpFSideWaist, FSideHip)

                Case Else
                    modFunctionCalls.AddArcBP(gdpFSideWaist, FMidHip, FSideHip)
            End Select

            modMarkings.FilledRectangleMarking(FSideHip)

            ' PanelStyle 3 starts the seam at hip level. PanelStyle 2 and all others start it 3
            ' below the hip, with 2 curving there and the rest drawing a straight slant. Example:
            ' hip X -10 and FHip 10 put the top at X about -6.67.
            Select Case udtStyle.PanelStyle
                Case 3
                    'add angle seams
                    P0R.X = FSideHip.X + (FHip / 3)
                    P0R.Y = FSideHip.Y

                    CenterPt0.X = P0R.X
                    CenterPt0.Y = FSideHem.Y

                    modFunctionCalls.AddLineBP(FSideHip, P0R)
                    modFunctionCalls.AddLineBP(P0R, CenterPt0)

                Case 2

                    'add arc seams
                    P0R.X = FSideHip.X + (FHip / 3)
                    P0R.Y = FSideHip.Y - 3

                    CenterPt0.X = P0R.X
                    CenterPt0.Y = FSideHem.Y

                    ' Arc middle a quarter inch right of the hip, so the curve leaves the side
                    ' nearly horizontally.
                    dpP0.X = FSideHip.X + 0.25
                    dpP0.Y = FSideHip.Y
                    modFunctionCalls.AddArcBP(FSideHip, dpP0, P0R)

                    modFunctionCalls.AddLineBP(P0R, CenterPt0)

                Case Else
                    'add straight angle vert Insert Line
                    P0R.X = FSideHip.X + (FHip / 3)
                    P0R.Y = FSideHip.Y - 3

                    CenterPt0.X = P0R.X
                    CenterPt0.Y = FSideHem.Y
                    modFunctionCalls.AddLineBP(FSideHip, P0R)
                    modFunctionCalls.AddLineBP(P0R, CenterPt0)
            End Select

            ' A circle marks the top of the insert seam.
            modMarkings.CircleMarking(P0R)
            ' The hem runs only from CF to the insert's lower end, so the insert area gets its own
            ' hem from SidePanelInsert.
            modDrawHemShapes.SkirtFrontHemShapes(CfHem, CenterPt0)

            modCollectionsHemTreatments.SidePanelInsert(FSideHip, FSideHem, P0R, CenterPt0)

        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '-------------------------------------------------------------------------------
    'PURPOSE Side Insert Skirt Back
    'Code 94
    Friend Sub DressSideInsertSkirtBack()

        ' Back side insert, mirrored: the insert seam lies a third of the back hip toward CB from
        ' the back side hip. Only the main back panel and its hem are drawn, with no insert helper
        ' call here and no Try block.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modDartCalculations.GetHip(FHip, BHip)

        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)

        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

        Select Case udtStyle.WaistFit
            Case 2
                'Concave Back Waist
                modFunctionCalls.AddLineBP(gdpBSideWaist, BSideHip)

            Case Else
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 1 / 4
                modFunctionCalls.AddArcBP(gdpBSideWaist, BMidHip, BSideHip)
        End Select

        modMarkings.FilledRectangleMarking(BSideHip)

        Select Case udtStyle.PanelStyle
            Case 3
                'add angle seams
                P0L.X = BSideHip.X - (BHip / 3)
                P0L.Y = BSideHip.Y

                CenterPt1.X = P0L.X
                CenterPt1.Y = BSideHem.Y

                modFunctionCalls.AddLineBP(BSideHip, P0L)
                modFunctionCalls.AddLineBP(P0L, CenterPt1)

            Case 2
                'Add Arc Seams
                P0L.X = BSideHip.X - (BHip / 3)
                P0L.Y = BSideHip.Y - 3

                CenterPt1.X = P0L.X
                CenterPt1.Y = BSideHem.Y

                dpP0.X = BSideHip.X - 0.25
                dpP0.Y = BSideHip.Y
                modFunctionCalls.AddArcBP(BSideHip, dpP0, P0L)
                modFunctionCalls.AddLineBP(P0L, CenterPt1)

            Case Else
                'add straight seams
                P0L.X = BSideHip.X - (BHip / 3)
                P0L.Y = BSideHip.Y - 3

                CenterPt1.X = P0L.X
                CenterPt1.Y = BSideHem.Y

                modFunctionCalls.AddLineBP(BSideHip, P0L)
                modFunctionCalls.AddLineBP(P0L, CenterPt1)
        End Select

        modMarkings.CircleMarking(P0L)

        ' The back hem stops at the insert's lower end.
        modDrawHemShapes.SkirtBackHemShapes(CbHem, CenterPt1)


    End Sub
    '-------------------------------------------------------------------------------
    'PURPOSE Draw One Godet Centered In Front Hemline and Two Godets over Side seams
    'Code 95
    Friend Sub DressGodetInsertStraightSkirtFront()

        ' Front with one godet at CF and one straddling the middle of the front width. The godet
        ' tips are placed from yoke depth, and the hem is split around the side godet. PanelStyle
        ' 2 gives arc tops, and other values give pointed tops. Exceptions go to GeneralError.
        Try

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDartCalculations.GetHip(FHip, BHip)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Yoke Style "L" dictates amount of Yoke depth and Yoke length and dart positions

            dYokeDepth = udtSetting.LYokeDepth

            ' Center Front

            CenterPt0.X = CfWaistPt.X
            CenterPt0.Y = CfWaistPt.Y - ((dYokeDepth / 2) + 1)
            CenterPt1.X = CfWaistPt.X - (udtSetting.PleatWidth / 2)
            CenterPt1.Y = CfWaistPt.Y - (dYokeDepth / 2)

            CenterHemPt0.X = CfWaistPt.X - (udtSetting.PleatWidth / 2)
            CenterHemPt0.Y = CfHem.Y

            ' Side godet centred halfway between CF and the side hip, one pleat width wide.
            ' Example: hip X -10 and PleatWidth 4 give edges at -3 and -7 at yoke depth, and the
            ' tip SidePt2 at (-5, -7).
            SidePt0.X = FSideHip.X / 2 + (udtSetting.PleatWidth / 2)
            SidePt0.Y = CfWaistPt.Y - dYokeDepth
            SidePt1.X = FSideHip.X / 2 - (udtSetting.PleatWidth / 2)
            SidePt1.Y = CfWaistPt.Y - dYokeDepth

            SidePt2.X = FSideHip.X / 2
            SidePt2.Y = CfWaistPt.Y - (dYokeDepth + 1)

            SideHemPt0.X = FSideHip.X / 2 + (udtSetting.PleatWidth / 2)
            SideHemPt0.Y = CfHem.Y

            SideHemPt1.X = FSideHip.X / 2 - (udtSetting.PleatWidth / 2)
            SideHemPt1.Y = CfHem.Y

            ' PanelStyle 2 moves the CF tip 1 above CenterPt1. It places dpP0 a quarter of the arc
            ' length along an arc through the tip to a point mirrored across CF, and marks that
            ' arc.
            Select Case udtStyle.PanelStyle
                Case 2
                    ' Arc Seams
                    CenterPt0.X = CfWaistPt.X
                    CenterPt0.Y = CenterPt1.Y + 1

                    ' convert point to arc point
                    dpP0.X = CfWaistPt.X + (udtSetting.PleatWidth / 2)
                    dpP0.Y = CenterPt1.Y

                    LegLength = LENGTHOFARC(CenterPt1, CenterPt0, dpP0)

                    modFunctionCalls.LocatePtArc(CenterPt1, CenterPt0, dpP0, LegLength / 4, dpP0)

                    modMarkings.DrawArcMarkings(CenterPt1, dpP0, CenterPt0)
                    modMarkings.DrawMarkings(CenterPt1, CenterHemPt0)

                    modMarkings.DrawDiamondMarking(CenterPt0)
                    modMarkings.RectangleMarking(CenterPt1)
                    modMarkings.RectangleMarking(CenterHemPt0)

                    ' The side godet's arc middle is 1 above its edge tops, so the arc bows upward
                    ' instead of coming to a point below.
                    dpP0.X = SidePt2.X
                    dpP0.Y = SidePt1.Y + 1

                    modFunctionCalls.AddArcBP(SidePt0, dpP0, SidePt1)
                    modFunctionCalls.AddLineBP(SidePt0, SideHemPt0)
                    modFunctionCalls.AddLineBP(SidePt1, SideHemPt1)
                    modMarkings.FilledCircleMarking(SidePt0)
                    modMarkings.FilledCircleMarking(SidePt1)
                    modMarkings.FilledCircleMarking(SideHemPt0)
                    modMarkings.FilledCircleMarking(SideHemPt1)

                ' Default style: the CF godet edge is marked as two straight segments, and the
                ' side godet is a V whose tip is 1 below its edge tops.
                Case Else
                    modMarkings.DrawMarkings(CenterPt0, CenterPt1)
                    modMarkings.DrawMarkings(CenterPt1, CenterHemPt0)

                    modMarkings.DrawDiamondMarking(CenterPt0)
                    modMarkings.RectangleMarking(CenterPt1)
                    modMarkings.RectangleMarking(CenterHemPt0)

                    modFunctionCalls.AddLineBP(SidePt0, SidePt2)
                    modFunctionCalls.AddLineBP(SidePt1, SidePt2)
                    modFunctionCalls.AddLineBP(SidePt0, SideHemPt0)
                    modFunctionCalls.AddLineBP(SidePt1, SideHemPt1)

                    modMarkings.FilledCircleMarking(SidePt0)
                    modMarkings.FilledCircleMarking(SidePt1)
                    modMarkings.FilledCircleMarking(SideHemPt0)
                    modMarkings.FilledCircleMarking(SideHemPt1)


            End Select

            Select Case udtStyle.WaistFit
                Case 2
                    'Concave Waist
                    modFunctionCalls.AddLineBP(gdpFSideWaist, FSideHip)
                Case Else
                    'Convex Waist
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 1 / 4
                    modFunctionCalls.AddArcBP(gdpFSideWaist, FMidHip, FSideHip)
            End Select

            modMarkings.FilledRectangleMarking(FSideHip)

            modFunctionCalls.AddLineBP(FSideHip, FSideHem)

            ' The hem is drawn in two parts, CF to the side godet's near edge and its far edge to
            ' the side hem, leaving the godet opening.
            modFunctionCalls.AddLineBP(CfHem, SideHemPt0)
            modFunctionCalls.AddLineBP(SideHemPt1, FSideHem)

            ' The godet helpers receive the corner points computed above.
            modCollectionsHemTreatments.CenterPointedGodet(CenterPt0, CenterPt1, CenterHemPt0, CfHem)

            modCollectionsHemTreatments.SidePointedGodet(SidePt0, SidePt1, SidePt2, SideHemPt0, SideHemPt1)

        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '-------------------------------------------------------------------------------
    'PURPOSE Draw One Godet Centered In Back Hemline and Two Godets over Side seams
    'Code 95
    Friend Sub DressGodetInsertStraightSkirtBack()

        ' Back godets mirror the front: the CB godet sits at X -gdBodyWidth and the side godet is
        ' centred half a back hip from the back side hip toward CB. There is no Try block here.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modDartCalculations.GetHip(FHip, BHip)

        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)

        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

        ' Yoke Style "L" dictates amount of Yoke depth and Yoke length and dart positions
        dYokeDepth = udtSetting.LYokeDepth

        ' Center Back
        CbWaistPt.X = -gdBodyWidth
        ' CB is fixed at the origin's level. Example: gdBodyWidth 20 gives tip CenterPt0 at (-20,
        ' -yoke/2 - 1).
        CbWaistPt.Y = 0
        CenterPt0.X = CbWaistPt.X
        CenterPt0.Y = CbWaistPt.Y - (dYokeDepth / 2) - 1
        CenterPt1.X = CbWaistPt.X + (udtSetting.PleatWidth / 2)
        CenterPt1.Y = CbWaistPt.Y - (dYokeDepth / 2)

        CenterHemPt0.X = CbWaistPt.X + (udtSetting.PleatWidth / 2)
        CenterHemPt0.Y = CbHem.Y

        ' Side godet centre is half a back hip from the side hip toward CB. Example: hip X -10 and
        ' BHip 10 give -15, with edges PleatWidth/2 each side.
        SidePt0.X = BSideHip.X - (BHip / 2) - (udtSetting.PleatWidth / 2)
        SidePt0.Y = CbWaistPt.Y - (dYokeDepth)

        SidePt1.X = BSideHip.X - (BHip / 2) + (udtSetting.PleatWidth / 2)
        SidePt1.Y = CbWaistPt.Y - (dYokeDepth)

        SidePt2.X = BSideHip.X - (BHip / 2)
        SidePt2.Y = CbWaistPt.Y - (dYokeDepth + 1)

        SideHemPt0.X = BSideHip.X - (BHip / 2) - (udtSetting.PleatWidth / 2)
        SideHemPt0.Y = CbHem.Y

        SideHemPt1.X = BSideHip.X - (BHip / 2) + (udtSetting.PleatWidth / 2)
        SideHemPt1.Y = CbHem.Y


        Select Case udtStyle.PanelStyle
            Case 2
                CenterPt0.X = CbWaistPt.X
                CenterPt0.Y = CenterPt1.Y + 1

                ' convert point to arc point
                dpP0.X = CbWaistPt.X - (udtSetting.PleatWidth / 2)
                dpP0.Y = CenterPt1.Y

                LegLength = LENGTHOFARC(CenterPt1, CenterPt0, dpP0)

                modFunctionCalls.LocatePtArc(CenterPt1, CenterPt0, dpP0, LegLength / 4, dpP0)

                ' convert point to arc point
                dpP0.X = SidePt2.X
                dpP0.Y = SidePt1.Y + 1

                modFunctionCalls.AddArcBP(SidePt0, dpP0, SidePt1)
                modFunctionCalls.AddLineBP(SidePt0, SideHemPt0)
                modFunctionCalls.AddLineBP(SidePt1, SideHemPt1)
                modMarkings.FilledCircleMarking(SidePt0)
                modMarkings.FilledCircleMarking(SidePt1)
                modMarkings.FilledCircleMarking(SideHemPt0)
                modMarkings.FilledCircleMarking(SideHemPt1)

            Case Else

                modFunctionCalls.AddLineBP(SidePt0, SidePt2)
                modFunctionCalls.AddLineBP(SidePt1, SidePt2)
                modFunctionCalls.AddLineBP(SidePt0, SideHemPt0)
                modFunctionCalls.AddLineBP(SidePt1, SideHemPt1)

                modMarkings.FilledCircleMarking(SidePt0)
                modMarkings.FilledCircleMarking(SidePt1)
                modMarkings.FilledCircleMarking(SideHemPt0)
                modMarkings.FilledCircleMarking(SideHemPt1)


        End Select

        Select Case udtStyle.WaistFit
            Case 2
                'Concave Waist  
                modFunctionCalls.AddLineBP(gdpBSideWaist, BSideHip)
            Case Else
                'Convex Waist
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 1 / 4
                modFunctionCalls.AddArcBP(gdpBSideWaist, BMidHip, BSideHip)
        End Select

        modFunctionCalls.AddLineBP(BSideHip, BSideHem)
        modMarkings.FilledRectangleMarking(BSideHip)
        ' Hem split around the side godet, as on the front.
        modFunctionCalls.AddLineBP(CbHem, SideHemPt0)
        modFunctionCalls.AddLineBP(SideHemPt1, BSideHem)

        ' Fills dpP0 with the standard back offset before moving the pieces.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(112, dpP0) ' Layer is not assigned

    End Sub
    '----------------------------------------------------------------------------
    'PURPOSE: Draw a Flared Hip Yoke Front
    'Code 101
    Friend Sub DressFlaredHipYokeFront()

        ' Splits the front into an upper yoke and a lower flared piece at half the yoke depth. The
        ' lower piece is drafted as a mirror image to the right of CF. Its outer edge is swung 20
        ' degrees outward and closed with a curved hem. Layer indices 1, 7 and 3 are used, and
        ' seams go to 101 and 102. Exceptions go to GeneralError.
        Try

            Dim CfBackAt As Point2d
            Dim SsBackAt As Point2d
            Dim BackLining As Point2d

            Dim SsBAt As Point2d
            Dim BL1 As Point2d

            Dim dYokeDepth As Double

            modDartCalculations.GetHip(FHip, BHip)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Only half the set yoke depth is used. Example: LYokeDepth 6 gives 3.
            dYokeDepth = udtSetting.LYokeDepth / 2

            ' The shared side waist point moves down to the yoke seam.
            FSideWaist.X = gdpFSideWaist.X
            FSideWaist.Y = gdpFSideWaist.Y - dYokeDepth

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4


            CfWaistPt.X = 0
            CfWaistPt.Y = 0

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dYokeDepth

            ' The yoke seam length from CF to the side is published in the global gdFYokeLength.
            gdFYokeLength = modCalc.LINELENGTH(dpP0, FSideWaist)

            ' These three points mirror the side waist, hip and hem across CF by negating X, so
            ' the flared piece lies to the right of CF.
            CfBackAt.X = -FSideWaist.X
            CfBackAt.Y = FSideWaist.Y

            SsBackAt.X = -FSideHip.X
            SsBackAt.Y = FSideHip.Y

            BackLining.X = -FSideHem.X
            BackLining.Y = FSideHem.Y

            ' Inner edge of the lower piece, a quarter of the front hip back toward CF from the
            ' mirrored hem. Example: side hem X -10 and FHip 10 give 7.5.
            SsBAt.X = BackLining.X - (FHip / 4)
            SsBAt.Y = FSideHem.Y

            BL1.X = SsBAt.X
            BL1.Y = FSideHip.Y

            'draw from waist
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dYokeDepth

            modMarkings.DrawCF(CfWaistPt, dpP0)

            ' Yoke side seam from the waist down to the lowered side point, then the yoke seam
            ' across to CF.
            modFunctionCalls.AddLineBP(gdpFSideWaist, FSideWaist)

            dpP0.X = CfWaistPt.X
            dpP0.Y = FSideWaist.Y
            modFunctionCalls.AddLineBP(FSideWaist, dpP0)

            '----------------------------------------------------------------
            modMarkings.GetLayer(iLayerNum, colLayerColor, 7)

            dpP0.X = CfWaistPt.X
            dpP0.Y = BL1.Y
            dpP1.X = CfWaistPt.X
            dpP1.Y = SsBAt.Y

            ' The lower piece on layer index 7 is marked as CF from hip level to the hem.
            modMarkings.DrawCF(dpP0, dpP1)

            modFunctionCalls.AddLineBP(FSideHip, BL1)

            modMarkings.RectangleMarking(BL1)

            modFunctionCalls.AddLineBP(SsBAt, BL1)

            modMarkings.FilledRectangleMarking(FSideHip)

            modFunctionCalls.AddLineBP(FSideHip, FSideHem)
            modFunctionCalls.AddLineBP(FSideHem, SsBAt)

            '----------------------------------------------------
            modMarkings.GetLayer(iLayerNum, colLayerColor, 3)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dYokeDepth

            dpP1.X = CfWaistPt.X
            dpP1.Y = BL1.Y

            ' On layer index 3 the CF marking spans yoke seam to hip level.
            modMarkings.DrawCF(dpP0, dpP1)

            modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
            modFunctionCalls.AddLineBP(FSideWaist, CfBackAt)

            modFunctionCalls.AddLineBP(FSideHip, BL1)
            modMarkings.RectangleMarking(BL1)
            modFunctionCalls.AddLineBP(SsBAt, BL1)

            ' The outer edge is rotated 20 degrees about CfBackAt while keeping its length, and
            ' the hip mark is re-placed half the hip depth along the rotated edge.
            DAngle = modCalc.DEG2RAD(20)

            LegLength = LINELENGTH(CfBackAt, BackLining)
            modCalc.LinePt(CfBackAt, BackLining, LegLength, DAngle, BackLining)
            modFunctionCalls.AddLineBP(CfBackAt, BackLining)

            modCalc.Locate(CfBackAt, BackLining, (udtSetting.HipDepth / 2), SsBackAt)

            'set filled rectangle marking on hip
            modMarkings.FilledRectangleMarking(SsBackAt)

            ' The hem curves from the inner edge to the rotated end through a point a quarter inch
            ' toward it.
            dpP0.X = SsBAt.X + 0.25
            dpP0.Y = SsBAt.Y
            modFunctionCalls.AddArcBP(SsBAt, dpP0, BackLining)

            If (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(101, colUCFront, True)
            End If

            If (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(102, colUSFront, True)
            End If

            ' Upper label 1 below the yoke seam and lower label 1 below hip level, both 6 left of
            ' CF.
            dpP0.X = -6.0
            dpP0.Y = FSideWaist.Y - 1
            gsPieceName = "Upper Skirt Front"
            modText.DrawText(dpP0, 101)

            dpP0.X = -6.0
            dpP0.Y = FSideHip.Y - 1
            gsPieceName = "Lower Skirt Front"
            modText.DrawText(dpP0, 102)

            dpP0.X = 4.0
            dpP0.Y = -4.0
            ' Pieces 101 and 102 get separate offsets so they land apart.
            SeparatePieces(101, dpP0)

            dpP0.X = 0
            dpP0.Y = -8.0
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '-------------------------------------------------------------------------------
    'PURPOSE: Draw a Flared Hip Yoke Back
    '
    'Code 101
    Friend Sub DressFlaredHipYokeBack()

        ' Back flared hip yoke. The lower piece is drafted beyond CB to the left, its outer edge
        ' is swung 20 degrees the other way, and seams go to 107 and 105. There is no Try block
        ' here.
        Dim CbBackAt As Point2d
        Dim SsBackAt As Point2d
        Dim BackLining As Point2d

        Dim SsBAt As Point2d
        Dim BL1 As Point2d

        Dim dYokeDepth As Double

        modDartCalculations.GetHip(FHip, BHip)

        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)

        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)


        ' Half the set yoke depth, as on the front, lowering the back side waist by that amount.
        dYokeDepth = udtSetting.LYokeDepth / 2

        BSideWaist.X = gdpBSideWaist.X
        BSideWaist.Y = gdpBSideWaist.Y - dYokeDepth

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4


        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeDepth

        ' The back yoke seam length is stored in the global gdBYokeLength.
        gdBYokeLength = modCalc.LINELENGTH(dpP0, BSideWaist)

        dpP0.X = CbWaistPt.X
        dpP0.Y = BSideWaist.Y

        ' LegLength is the horizontal CB-to-side distance at yoke level. Locate is given its
        ' negative, taking the point that far from CB in the direction away from the side.
        ' Example: CB -20 and side -11 give X -29.
        LegLength = modCalc.LINELENGTH(BSideWaist, dpP0)
        modCalc.Locate(dpP0, BSideWaist, -LegLength, CbBackAt)

        ' Outer hip point one back hip beyond CB. Example: gdBodyWidth 20 and BHip 10 give -30.
        ' The inner edge SsBAt is a quarter back hip back toward CB (-27.5).
        SsBackAt.X = -(gdBodyWidth + BHip)
        SsBackAt.Y = BSideHip.Y

        BackLining.X = SsBackAt.X
        BackLining.Y = BSideHem.Y


        SsBAt.X = BackLining.X + (BHip / 4)
        SsBAt.Y = BSideHem.Y

        BL1.X = SsBAt.X
        BL1.Y = BSideHip.Y

        'draw from waist
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        ' Back yoke on layer index 2: CB marking, side seam down to the yoke seam, and the yoke
        ' seam to CB.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeDepth
        modMarkings.DrawCB(CbWaistPt, dpP0)

        modFunctionCalls.AddLineBP(gdpBSideWaist, BSideWaist)
        dpP0.X = CbWaistPt.X
        dpP0.Y = BSideWaist.Y

        modFunctionCalls.AddLineBP(BSideWaist, dpP0)

        modMarkings.GetLayer(iLayerNum, colLayerColor, 8)

        dpP0.X = CbWaistPt.X
        dpP0.Y = BL1.Y

        dpP1.X = CbWaistPt.X
        dpP1.Y = SsBAt.Y
        modMarkings.DrawCB(dpP0, dpP1)

        modFunctionCalls.AddLineBP(BSideHip, BL1)
        modMarkings.RectangleMarking(BL1)
        modFunctionCalls.AddLineBP(SsBAt, BL1)


        modMarkings.FilledRectangleMarking(BSideHip)

        modFunctionCalls.AddLineBP(BSideHip, BSideHem)
        modFunctionCalls.AddLineBP(BSideHem, SsBAt)

        '--------------------------------------------
        modMarkings.GetLayer(iLayerNum, colLayerColor, 4)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeDepth

        dpP1.X = CbWaistPt.X
        dpP1.Y = BL1.Y

        modMarkings.DrawCB(dpP0, dpP1)


        modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
        modFunctionCalls.AddLineBP(BSideWaist, CbBackAt)

        modFunctionCalls.AddLineBP(BSideHip, BL1)
        modMarkings.RectangleMarking(BL1)
        modFunctionCalls.AddLineBP(SsBAt, BL1)


        ' The rotation uses the negated angle so the back edge swings away from CB, mirroring the
        ' front.
        DAngle = modCalc.DEG2RAD(20)

        LegLength = LINELENGTH(CbBackAt, BackLining)
        modCalc.LinePt(CbBackAt, BackLining, LegLength, -DAngle, BackLining)
        modFunctionCalls.AddLineBP(CbBackAt, BackLining)

        modCalc.Locate(CbBackAt, BackLining, (udtSetting.HipDepth / 2), SsBackAt)

        'set filled rectangle marking on hip
        modMarkings.FilledRectangleMarking(SsBackAt)
        ' Hem arc middle a quarter inch toward the rotated end, opposite in X to the front.
        dpP0.X = SsBAt.X - 0.25
        dpP0.Y = SsBAt.Y
        modFunctionCalls.AddArcBP(SsBAt, dpP0, BackLining)

        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(107, colUCBack, True)
        End If

        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(105, colUSBack, True)
        End If


        ' Both labels sit 2 inside CB, the upper one 1 below the yoke seam and the lower one 1
        ' below hip level.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = BSideWaist.Y - 1
        gsPieceName = "Skirt Back"
        modText.DrawText(dpP0, 107)

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = BSideHip.Y - 1
        gsPieceName = "Lower Skirt Back"
        modText.DrawText(dpP0, 105)

        ' The lower piece drops 8 and the upper piece shifts 4 further left and drops 4.
        dpP0.X = gdBackXOffset
        dpP0.Y = -8.0

        SeparatePieces(105, dpP0)

        dpP0.X = gdBackXOffset - 4
        dpP0.Y = -4.0
        SeparatePieces(107, dpP0)


    End Sub
    '-------------------------------------------------------------------------------------
    'PURPOSE: Draw Side Pleats Skirt - Front
    '
    'code 100
    Friend Sub DressSidePleatsSkirtFront()

        ' Front with three pleats. Pleat positions are found at a quarter, a half and three
        ' quarters along the yoke line and along the hem arc. Each pleat is opened 2 pleat widths
        ' and later pleats are pushed left by the widths before them, so the side moves 6 pleat
        ' widths. V-shaped fold tops and pleat markings are drawn on layer index 3. Exceptions go
        ' to GeneralError.
        Try

            modDartCalculations.GetHip(FHip, BHip)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4

            ' The side hem is first set straight below the hip, before the flare rotation.
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y

            ' CF yoke level is fixed 2 below the waist, whatever the yoke depth setting.
            CfYokePt.X = 0
            CfYokePt.Y = -2.0

            ' WaistFit 2 drops the side yoke point straight down by yoke depth. Other fits find it
            ' yoke depth along the side arc and move the arc middle to a quarter inch above it for
            ' the shorter arc.
            Select Case udtStyle.WaistFit
                Case 2
                    SsYokePt.X = gdpFSideWaist.X
                    SsYokePt.Y = gdpFSideWaist.Y - (udtSetting.LYokeDepth)
                Case Else
                    modFunctionCalls.LocatePtArc(gdpFSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, SsYokePt)
                    FMidHip.X = SsYokePt.X
                    FMidHip.Y = SsYokePt.Y + 1 / 4
            End Select

            ' HemFlare is turned into an angle, and the side hem is rotated about the hip by its
            ' negative so the front flares outward at the same length.
            DAngle = modCalc.INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)

            ' Length from SSAt to FSideHem
            LegLength = modCalc.LINELENGTH(FSideHip, FSideHem)

            modCalc.LinePt(FSideHip, FSideHem, LegLength, -DAngle, FSideHem)

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            Select Case udtStyle.WaistFit
                Case 2
                    'Concave Waist
                    modFunctionCalls.AddLineBP(gdpFSideWaist, SsYokePt)
                Case Else
                    modFunctionCalls.AddArcBP(gdpFSideWaist, FMidHip, SsYokePt)
            End Select

            modFunctionCalls.AddLineBP(CfYokePt, SsYokePt)

            If (udtSetting.SeamAll > 0) Then
                modMarkings.DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 1)
            End If

            ' Divide up length of Ssat into equal spaces
            LegLength = modCalc.LINELENGTH(CfYokePt, SsYokePt)

            ' Quarter, half and three-quarter points of the yoke line. Example: a level yoke from
            ' 0 to -10 gives -2.5, -5 and -7.5.
            modCalc.Locate(CfYokePt, SsYokePt, LegLength / 4, P0R)
            ' half of Length
            modCalc.LocateMid(CfYokePt, SsYokePt, P1R)

            modCalc.Locate(SsYokePt, CfYokePt, LegLength / 4, P2R)

            ' Front Pleat
            P0L.X = P0R.X - (udtSetting.PleatWidth * 2)
            P0L.Y = P0R.Y

            'Center Front

            P1R.X = P1R.X - (udtSetting.PleatWidth * 2)
            P1L.X = P1R.X - (udtSetting.PleatWidth * 2)
            P1L.Y = P1R.Y

            P2R.X = P2R.X - (udtSetting.PleatWidth * 4)
            P2L.X = P2R.X - (udtSetting.PleatWidth * 2)
            P2L.Y = P2R.Y

            modCalc.LocateMid(P0R, P0L, P0Center)
            modCalc.LocateMid(P1R, P1L, P1Center)
            modCalc.LocateMid(P2R, P2L, P2Center)

            ' Lower Skirt
            dpP1.X = CfHem.X - 1 / 4
            dpP1.Y = CfHem.Y
            LegLength = modCalc.LENGTHOFARC(CfHem, dpP1, FSideHem)

            modFunctionCalls.LocatePtArc(CfHem, dpP1, FSideHem, LegLength / 4, P3R)
            modCalc.LocateMidArc(CfHem, dpP1, FSideHem, P4R)

            modFunctionCalls.LocatePtArc(FSideHem, dpP1, CfHem, LegLength / 4, P5R)

            P3L.X = P3R.X - (udtSetting.PleatWidth * 2)
            P3L.Y = P3R.Y

            P4R.X = P4R.X - (udtSetting.PleatWidth * 2)
            P4L.X = P4R.X - (udtSetting.PleatWidth * 2)
            P4L.Y = P4R.Y

            P5R.X = P5R.X - (udtSetting.PleatWidth * 4)
            P5L.X = P5R.X - (udtSetting.PleatWidth * 2)
            P5L.Y = P5R.Y

            modCalc.LocateMid(P3R, P3L, P3Center)
            modCalc.LocateMid(P4R, P4L, P4Center)
            modCalc.LocateMid(P5R, P5L, P5Center)

            ' The side yoke point and side hem move by the total of the three openings, 6 pleat
            ' widths.
            SsYokePt.X = SsYokePt.X - (udtSetting.PleatWidth * 6)
            FSideHem.X = FSideHem.X - (udtSetting.PleatWidth * 6)

            modMarkings.GetLayer(iLayerNum, colLayerColor, 3)

            ' The centre seam helper is given the layer just fetched, and the layer is fetched
            ' again right after it.
            modDressDropSkirts.DropSkirtFrontSeams(CfYokePt, CfHem, iLayerNum, colLayerColor)

            modMarkings.GetLayer(iLayerNum, colLayerColor, 3)

            ' The point found from the pleat edges and the pleat centre line replaces P0Center and
            ' becomes the tip of the V joining P0R and P1R. The next two pleats are handled the
            ' same way.
            modCalc.FindInt(P1R, P0L, P0Center, P3Center, P0Center)

            modFunctionCalls.AddLineBP(CfYokePt, P0R)
            modFunctionCalls.AddLineBP(P0Center, P0R)
            modFunctionCalls.AddLineBP(P0Center, P1R)


            ' Each pleat gets a centre line and two edge markings from yoke to hem.
            modMarkings.DrawPleatCenter(P0Center, P3Center)
            modMarkings.DrawMarkings(P0R, P3R)
            modMarkings.DrawMarkings(P0L, P3L)


            modCalc.FindInt(P2R, P1L, P1Center, P4Center, P1Center)

            modFunctionCalls.AddLineBP(P1R, P1Center)
            modFunctionCalls.AddLineBP(P1Center, P2R)

            modMarkings.DrawPleatCenter(P1Center, P4Center)
            modMarkings.DrawMarkings(P1R, P4R)
            modMarkings.DrawMarkings(P1L, P4L)

            '=============================================
            'Markings in Form of V
            modCalc.FindInt(P2L, SsYokePt, P2Center, P5Center, P2Center)

            modFunctionCalls.AddLineBP(P2Center, SsYokePt)
            modFunctionCalls.AddLineBP(P2R, P2Center)
            modMarkings.DrawMarkings(P2R, P5R)
            modMarkings.DrawMarkings(P2L, P5L)
            modMarkings.DrawPleatCenter(P2Center, P5Center)

            '-----------------------------------------------
            'draw from waist to hips
            modFunctionCalls.AddLineBP(SsYokePt, FSideHem)

            ' Hem drawn as straight segments across each pleat from CF to the shifted side hem.
            modFunctionCalls.AddLineBP(CfHem, P3R)

            modFunctionCalls.AddLineBP(P3R, P3L)
            modFunctionCalls.AddLineBP(P3L, P4R)
            modFunctionCalls.AddLineBP(P4R, P4L)
            modFunctionCalls.AddLineBP(P4L, P5R)
            modFunctionCalls.AddLineBP(P5R, P5L)
            modFunctionCalls.AddLineBP(P5L, FSideHem)


            ' to get locate from point Center to Pleat

            FSideHip.X = FSideHip.X - (udtSetting.PleatWidth * 6)
            modMarkings.FilledRectangleMarking(SsYokePt)

            ' The global front hemline is the hem arc length plus gdFHemlineExt, measured to the
            ' shifted side hem.
            gdFHemline = modCalc.LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            If (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(101, colUCFront, True)
            End If

            ' Label 4 left of CF and 2 below the yoke line, then the piece moves 8 down.
            dpP0.X = -4.0
            dpP0.Y = CfYokePt.Y - 2.0
            gsPieceName = "Skirt Front"
            modText.DrawText(dpP0, 101)

            dpP0.X = 0
            dpP0.Y = -8.0
            SeparatePieces(101, dpP0)

        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '-----------------------------------------------------------------------------------
    'PURPOSE: Draw Side Pleats Skirt - Back
    '
    'code 100
    Friend Sub DressSidePleatsSkirtBack()

        ' Back side-pleat piece. This one draws the yoke edge as an arc from CB and the flared
        ' side seam, with no pleat points; the seam helper and hem curve go on layer index 4.
        ' There is no Try block here.
        modDartCalculations.GetHip(FHip, BHip)

        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)

        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

        modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4

        ' Side hem starts straight below the hip before the positive flare rotation turns it
        ' outward on the back.
        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0
        ' The CB yoke point is 2 above hip level, not measured from the waist.
        CbYokePt.X = CbWaistPt.X
        CbYokePt.Y = BSideHip.Y - 2.0

        ' As on the front: straight drop by yoke depth for WaistFit 2, otherwise yoke depth along
        ' the arc with the middle moved above the new point.
        Select Case udtStyle.WaistFit
            Case 2
                SsYokePt.X = gdpBSideWaist.X
                SsYokePt.Y = gdpBSideWaist.Y - (udtSetting.LYokeDepth)
            Case Else
                'Convex Waist
                modFunctionCalls.LocatePtArc(gdpBSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, SsYokePt)
                BMidHip.X = SsYokePt.X
                BMidHip.Y = SsYokePt.Y + 1 / 4
        End Select

        DAngle = modCalc.INCHtoRAD(BSideHip, BSideHem, udtSetting.HemFlare)

        ' Length from SSAt to BSideHem
        LegLength = modCalc.LINELENGTH(BSideHip, BSideHem)

        modCalc.LinePt(BSideHip, BSideHem, LegLength, DAngle, BSideHem)

        '-------------------------------------------------------
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        Select Case udtStyle.WaistFit
            Case 2
                'Concave Waist
                modFunctionCalls.AddLineBP(gdpBSideWaist, SsYokePt)
            Case Else
                modFunctionCalls.AddArcBP(gdpBSideWaist, BMidHip, SsYokePt)
        End Select

        ' The yoke edge curves from CB through a point 2 toward the side.
        dpP1.X = CbWaistPt.X + 2.0
        dpP1.Y = CbYokePt.Y
        modFunctionCalls.AddArcBP(CbYokePt, dpP1, SsYokePt)

        If (udtSetting.SeamAll > 0) Then
            modMarkings.DrawVerticalCenterSeams(CbYokePt, udtSetting.SeamAll, False, 1)
        End If

        modMarkings.GetLayer(iLayerNum, colLayerColor, 4)

        modDressDropSkirts.DressDropSkirtBackSeams(CbYokePt, CbHem, iLayerNum, colLayerColor)

        modMarkings.GetLayer(iLayerNum, colLayerColor, 4)
        dpP1.X = CbWaistPt.X + 2.0
        dpP1.Y = CbYokePt.Y
        modFunctionCalls.AddArcBP(CbYokePt, dpP1, SsYokePt)
        modFunctionCalls.AddLineBP(SsYokePt, BSideHem)
        modMarkings.FilledRectangleMarking(SsYokePt)

        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbHem.Y

        ' Hem curve through a point a quarter inch from CB. Its length plus gdBHemlineExt becomes
        ' the global back hemline.
        modMarkings.DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = modCalc.LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        If (udtSetting.SeamAll > 0) Then
            ' With a seam allowance, the flared hem allowance is drawn with the negated finished
            ' length before seams go onto 107.
            modDrawHemAllowances.DrawSheathFlaredBackHemline(BSideHip, BSideHem, -(udtSetting.FinLength))
            modMarkings.AddSeams(107, colUCBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbYokePt.Y - 2.0
        gsPieceName = "Skirt Back"
        modText.DrawText(dpP0, 107)

        ' Standard back offset, with its Y replaced by -8.
        GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = -8.0
        SeparatePieces(107, dpP0)

    End Sub
    '-------------------------------------------------------------------------------------
    'PURPOSE: Draw Side Eight Panel Skirt - Front
    '
    'code 104
    Friend Sub DressEightPanelSkirtFront()


        ' Front eight-panel top. The side hip point is lifted to yoke depth, two panel edges are
        ' placed a quarter hip in from CF and from the side, and a V or arcs join them above that
        ' line. The panel corners go to DecoGodet. Exceptions go to GeneralError.
        Try

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDartCalculations.GetHip(FHip, BHip)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)


            ' Only Y is reset here. CfWaistPt.X keeps its earlier value.
            CfWaistPt.Y = 0

            ' spaces within the quadrant
            Dim dSpaces As Double
            ' Spacing is a sixth of the front hip. Example: FHip 12 gives 2.
            dSpaces = (FHip / 6)

            ' 2nd line from center to hip
            FSideHip.Y = CfWaistPt.Y - udtSetting.LYokeDepth

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4

            'limit the dart length to less than the Yoke Length
            If udtSetting.LFDartLength >= udtSetting.LYokeDepth Then
                udtSetting.LFDartLength = udtSetting.LYokeDepth - 1
            End If

            ' Center
            P0.X = CfWaistPt.X - (FHip / 4)
            P0.Y = FSideHip.Y

            P1.X = FSideHip.X + (FHip / 4)
            P1.Y = FSideHip.Y

            P1Center.X = CfWaistPt.X - (FHip / 2)
            P1Center.Y = FSideHip.Y + dSpaces

            ' The point mirrored across CF makes the arc from P0 through the CF yoke point
            ' symmetric. P0Center is taken a quarter of that arc's length along it.
            dpP0.X = CfWaistPt.X + (FHip / 4)
            dpP0.Y = FSideHip.Y
            CfYokePt.X = CfWaistPt.X
            CfYokePt.Y = FSideHip.Y + dSpaces


            LegLength = modCalc.LENGTHOFARC(P0, CfYokePt, dpP0)
            modFunctionCalls.LocatePtArc(P0, CfYokePt, dpP0, LegLength / 4, P0Center)

            ' WaistFit 2 puts the side yoke point straight above the hip by one spacing. Other
            ' fits find it one spacing along the side arc and move the arc middle to a quarter
            ' inch past it.
            Select Case udtStyle.WaistFit
                Case 2
                    'Concave Waist
                    SsYokePt.X = gdpFSideWaist.X
                    SsYokePt.Y = FSideHip.Y + dSpaces
                Case Else
                    'Convex Waist
                    modFunctionCalls.LocatePtArc(FSideHip, FMidHip, gdpFSideWaist, dSpaces, SsYokePt)
                    modFunctionCalls.LocatePtArc(FSideHip, FMidHip, SsYokePt, dSpaces + 1 / 4, FMidHip)
            End Select


            ' Mirror of P1 beyond the side, so the arc from P1 through the side yoke point is
            ' symmetric. P2Center is one spacing along it.
            dpP0.X = FSideHip.X - (FHip / 4)
            dpP0.Y = FSideHip.Y

            LegLength = modCalc.LENGTHOFARC(P1, SsYokePt, dpP0)

            modFunctionCalls.LocatePtArc(P1, SsYokePt, dpP0, dSpaces, P2Center)

            ' PanelStyle 2 joins the points with arcs. Other values draw straight lines to CF, to
            ' the side and to the V tip.
            Select Case udtStyle.PanelStyle
                Case 2
                    modFunctionCalls.AddArcBP(P0, P0Center, CfYokePt)
                    modFunctionCalls.AddArcBP(P0, P1Center, P1)

                    modFunctionCalls.AddArcBP(P1, P2Center, SsYokePt)

                Case Else

                    modFunctionCalls.AddLineBP(CfYokePt, P0)
                    modFunctionCalls.AddLineBP(P0, P1Center)

                    modFunctionCalls.AddLineBP(P1, P1Center)
                    modFunctionCalls.AddLineBP(SsYokePt, P1)

            End Select

            Select Case udtStyle.WaistFit
                Case 2
                    'Concave Waist
                    modFunctionCalls.AddLineBP(gdpFSideWaist, SsYokePt)
                Case Else
                    ' Convex Waist
                    modFunctionCalls.AddArcBP(gdpFSideWaist, FMidHip, SsYokePt)
            End Select

            ' With seam allowance, seams go at the CF waist and at the CF yoke point, with
            ' opposite flags.
            If (udtSetting.SeamAll > 0) Then
                'Verticle seam at CF
                modMarkings.DrawVerticalCenterSeams(CfWaistPt, udtSetting.SeamAll, True, 1)
                'Verticle seam at CF
                modMarkings.DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 1)
            End If

            ' Hem points straight below the two panel edges, passed with the tops and V tip to
            ' DecoGodet.
            SideHemPt0.X = P0.X
            SideHemPt0.Y = CfHem.Y
            SideHemPt1.X = P1.X
            SideHemPt1.Y = CfHem.Y

            modCollectionsHemTreatments.DecoGodet(P0, P1, P1Center, SideHemPt0, SideHemPt1)


        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '--------------------------------------------------------------------------
    'PURPOSE: Draw a Eight Panel Skirt - Back
    '
    'code 104
    Friend Sub DressEightPanelSkirtBack()

        ' Back eight-panel top, mirrored from CB at X -gdBodyWidth. It places the same quarter-hip
        ' edges and V with back-hip spacing and draws no godet. There is no Try block here.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modDartCalculations.GetHip(FHip, BHip)

        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)

        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0

        ' spaces within the quadrant
        Dim dSpaces As Double
        ' Spacing is a sixth of the back hip.
        dSpaces = (BHip / 6)

        ' 2nd line from center to hip
        BSideHip.Y = CbWaistPt.Y - udtSetting.LYokeDepth

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4

        'limit the dart length to less than the Yoke Length
        If udtSetting.LBDartLength >= udtSetting.LYokeDepth Then
            udtSetting.LBDartLength = udtSetting.LYokeDepth - 1
        End If

        ' Center

        P0.X = CbWaistPt.X + (BHip / 4)
        P0.Y = BSideHip.Y

        P1.X = BSideHip.X - (BHip / 4)
        P1.Y = BSideHip.Y

        P1Center.X = CbWaistPt.X + (BHip / 2)
        P1Center.Y = BSideHip.Y + dSpaces

        ' Mirror point on the far side of CB for a symmetric arc through the CB yoke point.
        dpP0.X = CbWaistPt.X - (BHip / 4)
        dpP0.Y = BSideHip.Y
        CbYokePt.X = CbWaistPt.X
        CbYokePt.Y = BSideHip.Y + dSpaces


        LegLength = modCalc.LENGTHOFARC(P0, CbYokePt, dpP0)
        modFunctionCalls.LocatePtArc(P0, CbYokePt, dpP0, LegLength / 4, P0Center)

        Select Case udtStyle.WaistFit
            Case 2
                'Concave Waist
                SsYokePt.X = gdpBSideWaist.X
                SsYokePt.Y = BSideHip.Y + dSpaces
            Case Else
                'Convex Waist
                modFunctionCalls.LocatePtArc(BSideHip, BMidHip, gdpBSideWaist, dSpaces, SsYokePt)
                modFunctionCalls.LocatePtArc(BSideHip, BMidHip, SsYokePt, dSpaces + 1 / 4, BMidHip)
        End Select

        ' Mirror of P1 beyond the back side, for the arc through the side yoke point.
        dpP0.X = BSideHip.X + (BHip / 4)
        dpP0.Y = BSideHip.Y

        LegLength = modCalc.LENGTHOFARC(P1, SsYokePt, dpP0)

        modFunctionCalls.LocatePtArc(P1, SsYokePt, dpP0, dSpaces, P2Center)

        Select Case udtStyle.PanelStyle
            Case 2
                modFunctionCalls.AddArcBP(P0, P0Center, CbYokePt)
                modFunctionCalls.AddArcBP(P0, P1Center, P1)

                modFunctionCalls.AddArcBP(P1, P2Center, SsYokePt)
            Case Else
                modFunctionCalls.AddLineBP(CbYokePt, P0)
                modFunctionCalls.AddLineBP(P0, P1Center)

                modFunctionCalls.AddLineBP(P1, P1Center)
                modFunctionCalls.AddLineBP(SsYokePt, P1)

        End Select


        Select Case udtStyle.WaistFit
            Case 2
                'Concave Waist CenterBack
                modFunctionCalls.AddLineBP(gdpBSideWaist, SsYokePt)
            Case Else
                ' Convex Waist
                modFunctionCalls.AddArcBP(gdpBSideWaist, BMidHip, SsYokePt)
        End Select

        ' Seams at the CB waist and CB yoke point, matching the front.
        If (udtSetting.SeamAll > 0) Then
            modMarkings.DrawVerticalCenterSeams(CbWaistPt, udtSetting.SeamAll, True, 1)
            modMarkings.DrawVerticalCenterSeams(CbYokePt, udtSetting.SeamAll, False, 1)
        End If

    End Sub
    '--------------------------------------------------------------------------
    'PURPOSE: Draw a Train Skirt - Front
    '
    'code 102
    Friend Sub DressSideTrainSkirtFront()

        ' Front side-train top. The side hem is raised by the train length and flared, and a point
        ' half the knee depth down the side becomes the yoke's side end. The yoke edge is two arcs
        ' meeting at its midpoint. DecoSideTrainFront then draws the lower train piece using
        ' LegLength and P0Center as left here, so those assignments must stay before that call.
        Try

            modDartCalculations.GetHip(FHip, BHip)
            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)
            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            CfYokePt.X = 0
            ' CF yoke point at full yoke depth below the waist.
            CfYokePt.Y = -udtSetting.LYokeDepth

            ' shorten length by length of train
            FSideHem.Y = FSideHem.Y - udtSetting.TrainLength

            ' Flare angle from HemFlare, applied negated so the front side opens outward. The
            ' length from the side waist is kept.
            DAngle = modCalc.INCHtoRAD(gdpFSideWaist, FSideHem, udtSetting.HemFlare)

            ' Length from Side to new Hemline
            LegLength = modCalc.LINELENGTH(gdpFSideWaist, FSideHem)

            modCalc.LinePt(gdpFSideWaist, FSideHem, LegLength, -DAngle, FSideHem)

            ' Side yoke point half the knee depth down the flared side seam.
            modCalc.Locate(gdpFSideWaist, FSideHem, udtSetting.KneeDepth / 2, SsYokePt)

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            modFunctionCalls.AddLineBP(gdpFSideWaist, SsYokePt)

            modCalc.LocateMid(CfYokePt, SsYokePt, P0Center)

            ' Arcs from each end bow a quarter inch outward and meet at the midpoint, shaping a
            ' curved yoke edge.
            dpP0.X = CfYokePt.X - 1 / 4
            dpP0.Y = CfYokePt.Y
            modFunctionCalls.AddArcBP(CfYokePt, dpP0, P0Center)

            dpP0.X = SsYokePt.X + 1 / 4
            dpP0.Y = SsYokePt.Y
            modFunctionCalls.AddArcBP(SsYokePt, dpP0, P0Center)

            If (udtSetting.SeamAll > 0) Then
                modMarkings.DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 1)
            End If

            ' Passes the yoke side point and flared hem by value. The helper also reads CfYokePt,
            ' CfHem, P0Center and LegLength from the module.
            DecoSideTrainFront(SsYokePt, FSideHem)

        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '----------------------------------------------------------------------------
    'PURPOSE: Draw a Train Skirt - Back
    '
    'code 102
    Friend Sub DressSideTrainSkirtBack()


        ' Back side-train top, mirrored from CB with a positive flare angle, ending with
        ' DecoSideTrainBack. There is no Try block here.
        modDartCalculations.GetHip(FHip, BHip)
        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)
        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0

        CbYokePt.X = -gdBodyWidth
        CbYokePt.Y = -udtSetting.LYokeDepth

        ' Back side hem raised by the train length before flaring.
        BSideHem.Y = BSideHem.Y - udtSetting.TrainLength

        DAngle = modCalc.INCHtoRAD(gdpBSideWaist, BSideHem, udtSetting.HemFlare)

        ' Length from Side to new Hemline
        LegLength = modCalc.LINELENGTH(gdpBSideWaist, BSideHem)

        modCalc.LinePt(gdpBSideWaist, BSideHem, LegLength, DAngle, BSideHem)

        ' Side yoke point half the knee depth down the flared back side seam.
        modCalc.Locate(gdpBSideWaist, BSideHem, udtSetting.KneeDepth / 2, SsYokePt)

        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        modFunctionCalls.AddLineBP(gdpBSideWaist, SsYokePt)

        modCalc.LocateMid(CbYokePt, SsYokePt, P0Center)
        '**************************************
        'do arc
        dpP0.X = CbYokePt.X + 1 / 4
        dpP0.Y = CbYokePt.Y

        modFunctionCalls.AddArcBP(CbYokePt, dpP0, P0Center)

        dpP0.X = SsYokePt.X - 1 / 4
        dpP0.Y = SsYokePt.Y

        modFunctionCalls.AddArcBP(SsYokePt, dpP0, P0Center)

        If (udtSetting.SeamAll > 0) Then
            modMarkings.DrawVerticalCenterSeams(CbYokePt, udtSetting.SeamAll, False, 1)
        End If

        ' The helper reads CbYokePt, CbHem, P0Center and LegLength as set just above.
        DecoSideTrainBack(SsYokePt, BSideHem)

    End Sub
    '-----------------------------------------------------------------------------------
    'Purpose: to draw a Side Train Skirt Front
    Private Sub DecoSideTrainFront(ByVal SsYokePt As Point2d, _
                                        ByVal FSideHem As Point2d _
                                        )

        'Skirt Upper Front Yoke

        modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
        ' Draws the lower train piece on layer index 7: the centre seam helper, the yoke arcs
        ' again as its top, and a side seam rotated 10 degrees outward. The hem is two arcs
        ' meeting at the midpoint between CF hem and side hem.
        modDressDropSkirts.DropSkirtFrontSeams(CfYokePt, CfHem, iLayerNum, colLayerColor)

        ' Left Side of Pleated Yoke Piece

        modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
        dpP0.X = CfYokePt.X - 1 / 4
        dpP0.Y = CfYokePt.Y
        modFunctionCalls.AddArcBP(CfYokePt, dpP0, P0Center)

        dpP0.X = SsYokePt.X + 1 / 4
        dpP0.Y = SsYokePt.Y
        modFunctionCalls.AddArcBP(SsYokePt, dpP0, P0Center)

        ' Rotates the side hem by -10 degrees about the yoke side point, using the
        ' side-waist-to-hem length left in LegLength by the caller.
        modCalc.LinePt(SsYokePt, FSideHem, LegLength, -(modCalc.DEG2RAD(10)), FSideHem)
        modFunctionCalls.AddLineBP(SsYokePt, FSideHem)

        ' The hem midpoint is taken after rotation, so both hem arcs meet between the CF hem and
        ' the rotated side hem.
        modCalc.LocateMid(CfHem, FSideHem, P1Center)

        dpP0.X = CfHem.X - 1 / 4
        dpP0.Y = CfHem.Y
        modFunctionCalls.AddArcBP(CfHem, dpP0, P1Center)

        dpP0.X = FSideHem.X + 1 / 4
        dpP0.Y = FSideHem.Y
        modFunctionCalls.AddArcBP(FSideHem, dpP0, P1Center)

        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(102, colUSFront, True)
        End If

        ' Label 2 left of CF waist and 4 below the yoke. The piece is labelled and moved on 102.
        dpP0.X = CfWaistPt.X - 2.0
        dpP0.Y = CfYokePt.Y - 4.0
        gsPieceName = "Skirt Train Front"
        modText.DrawText(dpP0, 102)

        dpP0.X = 0
        dpP0.Y = -4.0
        SeparatePieces(102, dpP0)

    End Sub
    '-----------------------------------------------------------------------------------
    'Purpose: to draw a Side Train Skirt Back
    Private Sub DecoSideTrainBack(ByVal SsYokePt As Point2d, _
                                        ByVal BSideHem As Point2d _
                                        )

        ' Draw Skirt From Center Back Waist to CbHem

        modMarkings.GetLayer(iLayerNum, colLayerColor, 8)
        ' Back train piece on layer index 8: seam helper, yoke arcs, side seam rotated +10
        ' degrees, and hem arcs. Labelled and moved on 105.
        modDressDropSkirts.DressDropSkirtBackSeams(CbYokePt, CbHem, iLayerNum, colLayerColor)

        ' Left Side of Pleated Yoke Piece

        modMarkings.GetLayer(iLayerNum, colLayerColor, 8)
        dpP0.X = CbYokePt.X + 1 / 4
        dpP0.Y = CbYokePt.Y
        modFunctionCalls.AddArcBP(CbYokePt, dpP0, P0Center)

        dpP0.X = SsYokePt.X - 1 / 4
        dpP0.Y = SsYokePt.Y
        modFunctionCalls.AddArcBP(SsYokePt, dpP0, P0Center)

        ' Rotation of +10 degrees about the back yoke side point, using LegLength from the caller.
        modCalc.LinePt(SsYokePt, BSideHem, LegLength, modCalc.DEG2RAD(10), BSideHem)
        modFunctionCalls.AddLineBP(SsYokePt, BSideHem)

        modCalc.LocateMid(CbHem, BSideHem, P1Center)

        dpP0.X = CbHem.X + 1 / 4
        dpP0.Y = CbHem.Y
        modFunctionCalls.AddArcBP(CbHem, dpP0, P1Center)

        dpP0.X = BSideHem.X - 1 / 4
        dpP0.Y = BSideHem.Y
        modFunctionCalls.AddArcBP(BSideHem, dpP0, P1Center)

        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(105, colUSBack, True)
        End If

        ' Label 2 inside CB and 4 below the yoke, then the standard back X offset.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbYokePt.Y - 4.0
        gsPieceName = "Skirt Train Back"
        modText.DrawText(dpP0, 105)

        dpP0.X = gdBackXOffset
        dpP0.Y = -4.0
        SeparatePieces(105, dpP0)

    End Sub
    '-----------------------------------------------------------------------------------
    'PURPOSE: Draw a Gathered Side Front Skirt- Front
    '
    'code 101
    Friend Sub DressGatheredSideSkirtFront()

        ' Front with a gathered side section. A dart point sets where gathering starts, the side
        ' is pushed out by the dart-to-hip distance times SkirtGathers, and the gathered edge is
        ' drawn at hip level. The side then drops straight to the hem. Exceptions go to
        ' GeneralError.
        Try

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDartCalculations.GetHip(FHip, BHip)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4

            ' Dart point FDartPosition left of CF and 8 below CfWaistPt.Y, which this routine
            ' reads without setting.
            DartPt1.X = -udtSetting.FDartPosition
            DartPt1.Y = CfWaistPt.Y - 8

            ' The gathered width scales the dart-to-hip distance. Example: distance 5 and
            ' SkirtGathers 1.5 put P0 7.5 beyond the dart X.
            LegLength = modCalc.LINELENGTH(DartPt1, FSideHip)

            P0.X = DartPt1.X - (LegLength * udtSetting.SkirtGathers)
            P0.Y = FSideHip.Y

            ' The side hem moves out to P0 so the side seam drops straight from it.
            FSideHem.X = P0.X

            'draw yoke
            SsYokePt.X = FSideHip.X
            SsYokePt.Y = gdpFSideWaist.Y - udtSetting.LYokeDepth

            ' The hip point is lifted by 1 and the arc middle set 3/4 above it, so the
            ' waist-to-hip curve ends above the gathered edge.
            FSideHip.Y = FSideHip.Y + 1

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 3 / 4

            Select Case udtStyle.WaistFit
                Case 2
                    'Concave Waist  

                    modFunctionCalls.AddLineBP(gdpFSideWaist, FSideHip)
                Case Else
                    'Convex Waist
                    modFunctionCalls.AddArcBP(gdpFSideWaist, FMidHip, FSideHip)
            End Select


            ' dpP0 sits below the dart at the original hip level. Lines from it to the lifted hip
            ' and out to P0 form the gathered edge, and a circle marks it.
            dpP0.X = DartPt1.X
            dpP0.Y = P0.Y

            modFunctionCalls.AddLineBP(dpP0, FSideHip)
            modFunctionCalls.AddLineBP(dpP0, P0)

            modMarkings.CircleMarking(dpP0)

            modMarkings.FilledRectangleMarking(FSideHip)

            modMarkings.FilledRectangleMarking(P0)

            modFunctionCalls.AddLineBP(P0, FSideHem)

            modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)

        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '-----------------------------------------------------------------------------------
    'PURPOSE: Draw a Gathered Side Back Skirt- Back
    '
    'code 101
    Friend Sub DressGatheredSideSkirtBack()


        ' Back gathered side, mirrored: the dart is measured from CB and the gathered width
        ' extends toward the side. There is no Try block here.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modDartCalculations.GetHip(FHip, BHip)

        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)

        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

        modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        ' Replaces the calculated dart point with BDartPosition inside CB, 8 below CbWaistPt.Y.
        DartPt1.X = -(gdBodyWidth - udtSetting.BDartPosition)
        DartPt1.Y = CbWaistPt.Y - 8

        LegLength = modCalc.LINELENGTH(DartPt1, BSideHip)

        ' Gathered width adds LegLength times SkirtGathers toward the side.
        P0.X = DartPt1.X + (LegLength * udtSetting.SkirtGathers)
        P0.Y = BSideHip.Y

        BSideHem.X = P0.X

        SsYokePt.X = BSideHip.X
        SsYokePt.Y = gdpBSideWaist.Y - udtSetting.LYokeDepth

        ' Lifts the back hip by 1 with the arc middle 3/4 above, as on the front.
        BSideHip.Y = BSideHip.Y + 1

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 3 / 4

        Select Case udtStyle.WaistFit
            Case 2
                'Concave Back Waist  
                modFunctionCalls.AddLineBP(gdpBSideWaist, BSideHip)
            Case Else
                'Convex Back Waist
                modFunctionCalls.AddArcBP(gdpBSideWaist, BMidHip, BSideHip)
        End Select


        modFunctionCalls.AddLineBP(P0, BSideHem)

        dpP0.X = DartPt1.X
        dpP0.Y = P0.Y

        modFunctionCalls.AddLineBP(dpP0, BSideHip)
        modFunctionCalls.AddLineBP(dpP0, P0)

        'rectangle marking
        modMarkings.RectangleMarking(BSideHip)
        modMarkings.RectangleMarking(P0)

        'Set dart Marking
        modMarkings.CircleMarking(dpP0)

        modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)

    End Sub
    '----------------------------------------------------------------------------------------
    'PURPOSE: Draw a Skirt Yoke with Chevron Shape
    '
    'Code 103
    Friend Sub DressChevronSkirtYokeFront()

        ' Front chevron yoke: a side seam from the side waist to a point one front hip left at hip
        ' depth, and a slanted lower edge to a CF point 4 deeper. Exceptions go to GeneralError.
        Try

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDartCalculations.GetHip(FHip, BHip)


            FSideWaist.X = gdpFSideWaist.X
            FSideWaist.Y = gdpFSideWaist.Y

            ' Side end of the yoke at hip depth, and CF end 4 deeper, giving the chevron slope.
            ' Example: HipDepth 8 gives -8 and -12.
            FSideHem.X = -FHip
            FSideHem.Y = -udtSetting.HipDepth

            CfHem.X = 0
            CfHem.Y = -(udtSetting.HipDepth + 4)

            Select Case udtStyle.WaistFit
                Case 2
                    'Concave Waist
                    modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                    ' The measured side seam length, straight or along the arc, replaces the
                    ' shared yoke depth setting. DressChevronSkirtFront reads this value.
                    udtSetting.LYokeDepth = modCalc.LINELENGTH(FSideWaist, FSideHem)
                Case Else
                    'Convex Waist
                    FMidHip.X = FSideHem.X
                    FMidHip.Y = FSideHem.Y + 1 / 4
                    modFunctionCalls.AddArcBP(FSideWaist, FMidHip, FSideHem)
                    udtSetting.LYokeDepth = modCalc.LENGTHOFARC(FSideWaist, FMidHip, FSideHem)
            End Select

            modFunctionCalls.AddLineBP(CfHem, FSideHem)


        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try


    End Sub
    '----------------------------------------------------------------------------------------
    'PURPOSE: Draw a Skirt Yoke with Chevron Shape
    '
    'Code 103
    Friend Sub DressChevronSkirtYokeBack()

        ' Back chevron yoke, mirrored from CB: side end at hip depth and CB end 4 deeper. Unlike
        ' the front, it leaves the yoke depth setting unchanged, and there is no Try block here.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modDartCalculations.GetHip(FHip, BHip)


        BSideWaist.X = gdpBSideWaist.X
        BSideWaist.Y = gdpBSideWaist.Y

        CbHem.X = -(gdBodyWidth)
        CbHem.Y = -(udtSetting.HipDepth + 4)

        ' Back side end one back hip from CB, at X -(gdBodyWidth - BHip).
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = -udtSetting.HipDepth

        Select Case udtStyle.WaistFit
            Case 2
                'Concave Waist
                modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            Case Else
                BMidHip.X = BSideHem.X
                BMidHip.Y = BSideHem.Y + 1 / 4

                modFunctionCalls.AddArcBP(BSideWaist, BMidHip, BSideHem)

        End Select


        modFunctionCalls.AddLineBP(CbHem, BSideHem)


    End Sub
    '-------------------------------------------------------------------------------
    'PURPOSE: Draw a Skirt Front with Chevron Shape or Flared Shape
    'Code 103
    Friend Sub DressChevronSkirtFront()

        ' Front chevron skirt tier piece. Its height comes from the finished length less the yoke
        ' depth, and its lower slope is set by the tier count. The waist line carries a copy count
        ' for the tiers and the label states how many to cut.
        Dim CfYokeAt As Point2d
        Dim SsYokeAt As Point2d

        modMarkings.GetLayer(iLayerNum, colLayerColor, 7)

        modDartCalculations.GetHip(FHip, BHip)

        CfWaistPt.X = 0
        ' CF top is 4 below the side top. Example: FinLength 24 and LYokeDepth 8 give side 16 and
        ' CF 12.
        CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth - 4

        FSideWaist.X = -FHip
        FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth

        ' Only NumTiers 1, 2 and 3 set the lower points, dividing the side height by 1.5, 1.335 or
        ' 1.25. Example: side 16 gives about 10.67, 11.99 and 12.8, with CF 4 lower. Other values
        ' leave the local yoke points at zero.
        Select Case udtStyle.NumTiers
            Case 1
                ' Front Center Hem
                CfHem.X = 0
                CfHem.Y = FSideWaist.Y - 4
                ' Front Center Yoke
                CfYokeAt.X = 0
                CfYokeAt.Y = (FSideWaist.Y / 1.5) - 4

                ' Front Side Hem
                FSideHip.X = -FHip
                FSideHip.Y = FSideWaist.Y

                ' Side Yoke At
                SsYokeAt.X = -FHip
                SsYokeAt.Y = FSideWaist.Y / 1.5

            Case 2

                ' Front Center Hem
                CfHem.X = 0
                CfHem.Y = FSideWaist.Y - 4
                ' Front Center Yoke
                CfYokeAt.X = 0
                CfYokeAt.Y = (FSideWaist.Y / 1.335) - 4

                ' Front Side Hem
                FSideHip.X = -FHip
                FSideHip.Y = FSideWaist.Y

                ' Side Yoke At
                SsYokeAt.X = -FHip
                SsYokeAt.Y = FSideWaist.Y / 1.335

            Case 3

                ' Front Center Hem
                CfHem.X = 0
                CfHem.Y = FSideWaist.Y - 4
                ' Front Center Yoke
                CfYokeAt.X = 0
                CfYokeAt.Y = (FSideWaist.Y / 1.25) - 4
                ' Front Side Hem
                FSideHip.X = -FHip
                FSideHip.Y = FSideWaist.Y

                ' Side Yoke At
                SsYokeAt.X = -FHip
                SsYokeAt.Y = FSideWaist.Y / 1.25
        End Select

        ' Centre seam from the CF top down to the CF yoke point on the fetched layer.
        modSkirtClosures.SkirtYokeFrontSeams(CfWaistPt, CfYokeAt, iLayerNum, colLayerColor)

        modFunctionCalls.AddLineBP(FSideWaist, CfWaistPt)

        ' Last must run right after the waist line is added so the handle is that line. The copy
        ' count stored is 2, 3 or 4 for 1 to 3 tiers.
        Select Case udtStyle.NumTiers
            Case 1
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetNumCopiesXData(glEHandle0, 2)
                End If
            Case 2
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetNumCopiesXData(glEHandle0, 3)
                End If
            Case 3
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetNumCopiesXData(glEHandle0, 4)
                End If
        End Select

        modFunctionCalls.AddLineBP(FSideWaist, SsYokeAt)
        modFunctionCalls.AddLineBP(CfYokeAt, SsYokeAt)

        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(102, colUSFront, False)
        End If

        dpP0.X = CfWaistPt.X - 2.0
        dpP0.Y = CfWaistPt.Y - 1

        ' The cut count is 3, 4 or 5 for 1 to 3 tiers. FoldLine or SkirtFoldover closures add "On
        ' Fold".
        Select Case udtStyle.NumTiers
            Case 1
                Select Case udtStyle.UClosure
                    Case OpenClosure.FoldLine, SkirtFoldover
                        gsPieceName = "Cut 3 On Fold"
                    Case Else
                        gsPieceName = "Cut 3"
                End Select
            Case 2
                Select Case udtStyle.UClosure
                    Case OpenClosure.FoldLine, SkirtFoldover
                        gsPieceName = "Cut 4 On Fold"
                    Case Else
                        gsPieceName = "Cut 4"
                End Select
            Case 3
                Select Case udtStyle.UClosure
                    Case OpenClosure.FoldLine, SkirtFoldover
                        gsPieceName = "Cut 5 On Fold"
                    Case Else
                        gsPieceName = "Cut 5"
                End Select
        End Select

        modText.DrawTextToAngle(dpP0, 0)

        dpP0.X = 0
        ' The piece drops below the finished length by 4.
        dpP0.Y = -(udtSetting.FinLength + 4)
        SeparatePieces(102, dpP0)

    End Sub
    '-------------------------------------------------------------------------------
    'PURPOSE: Draw a Skirt Back with Chevron Shape
    'Code 103
    Friend Sub DressChevronSkirtBack()

        ' Back chevron tier piece, mirrored from CB with back hip widths. The local CbYokePt and
        ' SsYokePt hide the module fields of those names. The label rule is reversed from the
        ' front: only Overlap omits "On Fold". There is no Try block here.
        modDartCalculations.GetHip(FHip, BHip)

        ' CB top is 4 below the side top, as on the front. CbWaistPt.X is set only inside the tier
        ' cases.
        CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth - 4

        BSideWaist.X = -(gdBodyWidth - BHip)
        BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth

        Dim CbYokePt As Point2d
        Dim SsYokePt As Point2d

        ' Same tier divisors as the front: 1.5, 1.335 and 1.25.
        Select Case udtStyle.NumTiers
            Case 1

                CbWaistPt.X = -gdBodyWidth

                ' Back Center Hem

                CbHem.X = -gdBodyWidth
                CbHem.Y = BSideWaist.Y - 4

                ' Back Center Yoke
                CbYokePt.X = -gdBodyWidth
                CbYokePt.Y = (BSideWaist.Y / 1.5) - 4

                ' Back Side Hem
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = BSideWaist.Y

                ' Side Yoke At
                SsYokePt.X = -(gdBodyWidth - BHip)
                SsYokePt.Y = BSideWaist.Y / 1.5
            Case 2

                CbWaistPt.X = -gdBodyWidth

                ' Back Center Hem
                CbHem.X = -gdBodyWidth
                CbHem.Y = BSideWaist.Y - 4

                ' Back Center Yoke
                CbYokePt.X = -gdBodyWidth
                CbYokePt.Y = (BSideWaist.Y / 1.335) - 4

                ' Back Side Hem
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = BSideWaist.Y

                ' Side Yoke At
                SsYokePt.X = -(gdBodyWidth - BHip)
                SsYokePt.Y = BSideWaist.Y / 1.335

            Case 3
                CbWaistPt.X = -gdBodyWidth

                ' Back Center Hem
                CbHem.X = -gdBodyWidth
                CbHem.Y = BSideWaist.Y - 4

                ' Back Center Yoke
                CbYokePt.X = -gdBodyWidth
                CbYokePt.Y = (BSideWaist.Y / 1.25) - 4

                ' Back Side Hem
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = BSideWaist.Y

                ' Side Yoke At
                SsYokePt.X = -(gdBodyWidth - BHip)
                SsYokePt.Y = BSideWaist.Y / 1.25
        End Select

        modMarkings.GetLayer(iLayerNum, colLayerColor, 8)
        modSkirtClosures.SkirtYokeBackSeams(CbWaistPt, CbYokePt, iLayerNum, colLayerColor)


        modFunctionCalls.AddLineBP(BSideWaist, CbWaistPt)

        ' The copy count goes onto the waist line drawn just above. It must stay directly after
        ' AddLineBP. Stored values are 2, 3 and 4, as the front's.
        Select Case udtStyle.NumTiers
            Case 1
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetNumCopiesXData(glEHandle0, 2)
                End If
            Case 2
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetNumCopiesXData(glEHandle0, 3)
                End If
            Case 3
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetNumCopiesXData(glEHandle0, 4)
                End If
        End Select

        modFunctionCalls.AddLineBP(BSideWaist, SsYokePt)
        modFunctionCalls.AddLineBP(CbYokePt, SsYokePt)

        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(105, colUSBack, False)
        End If

        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 1

        ' Overlap closure gives plain "Cut N", and every other closure gives "Cut N On Fold".
        Select Case udtStyle.NumTiers
            Case 1
                Select Case udtStyle.UClosure
                    Case OpenClosure.Overlap
                        gsPieceName = "Cut 3"
                    Case Else
                        gsPieceName = "Cut 3 On Fold"
                End Select
            Case 2
                Select Case udtStyle.UClosure
                    Case OpenClosure.Overlap
                        gsPieceName = "Cut 4"
                    Case Else
                        gsPieceName = "Cut 4 On Fold"
                End Select
            Case 3
                Select Case udtStyle.UClosure
                    Case OpenClosure.Overlap
                        gsPieceName = "Cut 5"
                    Case Else
                        gsPieceName = "Cut 5 On Fold"
                End Select
        End Select
        modText.DrawTextToAngle(dpP0, 0)

        dpP0.X = gdBackXOffset
        dpP0.Y = -(udtSetting.FinLength + 4)
        SeparatePieces(105, dpP0)

    End Sub
    '-------------------------------------------------------------------------------
    'PURPOSE: Draw a Flounced Skirt
    '
    'code 118 Ruffle on front of skirt
    Friend Sub DressFlouncedSkirtFront()


        Dim LegDist As Double

        ' Front flounced skirt. The length below the hip is split into equal bands by tier count,
        ' markings are drawn at each band edge, and the skirt is cut off at the last edge. The CF
        ' line is tagged as a mirror line. The hem width becomes the global front hemline.
        ' Exceptions go to GeneralError.
        Try
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDartCalculations.GetHip(FHip, BHip)

            CfWaistPt.X = 0
            ' CF waist lies RaiseWaist below the side waist at Y 0.
            CfWaistPt.Y = -udtSetting.RaiseWaist

            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth


            Select Case udtStyle.WaistFit
                Case 2
                    FSideWaist.X = gdpFSideWaist.X
                Case Else
                    ' Convex fit sets the side waist 0.75 in from the hip, and WaistFit 2 uses the
                    ' global side waist X.
                    FSideWaist.X = FSideHip.X + 0.75
            End Select

            FSideWaist.Y = 0
            modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Straight angle to hem
            LegLength = modCalc.LINELENGTH(CfWaistPt, FSideHem)

            Select Case udtStyle.NumTiers
                Case 1
                    ' One tier gives three bands. Example: LegLength 26, HipDepth 8 and RaiseWaist
                    ' 1 give 19/3, about 6.33. Bands start at Y -1-8-1 = -10, so P0 is near -16.33
                    ' and P1 near -22.67.
                    LegDist = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 3
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                    dpP1.X = 0
                    dpP1.Y = FSideHem.Y

                    modCalc.Locate(dpP0, dpP1, LegDist, P0)
                    modCalc.Locate(dpP0, dpP1, LegDist * 2, P1)

                    dpP0.X = CfWaistPt.X
                    dpP0.Y = FSideHip.Y
                    modMarkings.DrawMarkings(dpP0, FSideHip)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    modMarkings.DrawMarkings(P0, dpP0)

                    dpP0.X = 0
                    dpP0.Y = P1.Y
                    modFunctionCalls.AddLineBP(dpP0, P1)


                    ' The skirt ends at the last band edge, so the side hem is moved up to it.
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P1.Y

                    modMarkings.DrawCF(CfWaistPt, P1)

                    ' Last runs right after DrawCF, so the mirror XData goes on the CF marking.
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        SetMirrorLineXData(glEHandle0)
                    End If

                Case 2
                    ' Two tiers give four bands with three edge points, cut off at the third.
                    LegDist = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 4

                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                    dpP1.X = 0
                    dpP1.Y = FSideHem.Y

                    modCalc.Locate(dpP0, dpP1, LegDist, P0)
                    modCalc.Locate(dpP0, dpP1, LegDist * 2, P1)
                    modCalc.Locate(dpP0, dpP1, LegDist * 3, P2)

                    dpP0.X = 0
                    dpP0.Y = FSideHip.Y
                    modMarkings.DrawMarkings(dpP0, FSideHip)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    modMarkings.DrawMarkings(P0, dpP0)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P1.Y
                    modMarkings.DrawMarkings(P1, dpP0)

                    dpP0.X = 0
                    dpP0.Y = P2.Y
                    modFunctionCalls.AddLineBP(dpP0, P2)

                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P2.Y

                    modMarkings.DrawCF(CfWaistPt, P2)

                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        SetMirrorLineXData(glEHandle0)
                    End If

                Case 3
                    ' Three tiers give five bands with four edge points, cut off at the fourth.
                    LegDist = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 5

                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                    dpP1.X = 0
                    dpP1.Y = FSideHem.Y

                    modCalc.Locate(dpP0, dpP1, LegDist, P0)
                    modCalc.Locate(dpP0, dpP1, LegDist * 2, P1)
                    modCalc.Locate(dpP0, dpP1, LegDist * 3, P2)
                    modCalc.Locate(dpP0, dpP1, LegDist * 4, P3)

                    dpP0.X = 0
                    dpP0.Y = FSideHip.Y
                    modMarkings.DrawMarkings(dpP0, FSideHip)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    modMarkings.DrawMarkings(P0, dpP0)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P1.Y
                    modMarkings.DrawMarkings(P1, dpP0)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P2.Y
                    modMarkings.DrawMarkings(P2, dpP0)

                    dpP0.X = 0
                    dpP0.Y = P3.Y
                    modFunctionCalls.AddLineBP(dpP0, P3)

                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P3.Y

                    modMarkings.DrawCF(CfWaistPt, P3)

                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        SetMirrorLineXData(glEHandle0)
                    End If
            End Select

            Select Case udtStyle.WaistFit
                Case 2
                    'Concave Waist
                    modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
                Case Else
                    'Convex Waist
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 1 / 4
                    modFunctionCalls.AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            modMarkings.FilledRectangleMarking(FSideHip)

            modFunctionCalls.AddLineBP(FSideHip, FSideHem)
            dpP1.X = 0
            dpP1.Y = FSideHem.Y
            ' Find Waist to bottom
            modFunctionCalls.AddLineBP(FSideHem, dpP1)

            ' Horizontal hem width plus gdFHemlineExt, stored as the global front hemline.
            gdFHemline = modCalc.LINELENGTH(FSideHem, dpP1) + gdFHemlineExt

        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '----------------------------------------------------------------------------------
    'PURPOSE: Draw a Flounced Skirt
    '
    'Code 118 Ruffle on back of Skirt
    Friend Sub DressFlouncedSkirtBack()

        ' Back flounced skirt, mirrored at CB with the same bands. It then adds the hem treatment
        ' named by udtStyleText.SkirtFlounce, sized from the band depth. There is no Try block
        ' here.
        Dim FlounceAllow As Double
        Dim LegDist As Double


        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modDartCalculations.GetHip(FHip, BHip)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = -udtSetting.RaiseWaist

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth

        ' Straight angle down
        Select Case udtStyle.WaistFit
            Case 2
                'Concave Waist  
                BSideWaist.X = gdpBSideWaist.X
            Case Else
                'Convex Waist
                BSideWaist.X = -(gdBodyWidth - BHip + 0.75)
        End Select

        BSideWaist.Y = 0
        modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        LegLength = modCalc.LINELENGTH(CbWaistPt, BSideHem)

        Select Case udtStyle.NumTiers
            Case 1
                ' Same band split as the front. One tier gives three bands from twice RaiseWaist
                ' plus HipDepth below the CB top.
                LegDist = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 3
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y

                modCalc.Locate(dpP0, dpP1, LegDist, P0)
                modCalc.Locate(dpP0, dpP1, LegDist * 2, P1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                modMarkings.DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                modMarkings.DrawMarkings(P0, dpP0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = P1.Y
                modFunctionCalls.AddLineBP(dpP0, P1)

                BSideHem.X = BSideHip.X
                BSideHem.Y = P1.Y

            Case 2
                LegDist = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 4

                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y

                modCalc.Locate(dpP0, dpP1, LegDist, P0)
                modCalc.Locate(dpP0, dpP1, LegDist * 2, P1)
                modCalc.Locate(dpP0, dpP1, LegDist * 3, P2)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                modMarkings.DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                modMarkings.DrawMarkings(P0, dpP0)

                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                modMarkings.DrawMarkings(P1, dpP0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = P2.Y
                modFunctionCalls.AddLineBP(dpP0, P2)

                BSideHem.X = BSideHip.X
                BSideHem.Y = P2.Y

            Case 3
                LegDist = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 5

                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y

                modCalc.Locate(dpP0, dpP1, LegDist, P0)
                modCalc.Locate(dpP0, dpP1, LegDist * 2, P1)
                modCalc.Locate(dpP0, dpP1, LegDist * 3, P2)
                modCalc.Locate(dpP0, dpP1, LegDist * 4, P3)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                modMarkings.DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                modMarkings.DrawMarkings(P0, dpP0)

                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                modMarkings.DrawMarkings(P1, dpP0)

                dpP0.X = BSideHip.X
                dpP0.Y = P2.Y
                modMarkings.DrawMarkings(P2, dpP0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = P3.Y
                modFunctionCalls.AddLineBP(dpP0, P3)

                BSideHem.X = BSideHip.X
                BSideHem.Y = P3.Y

        End Select

        Select Case udtStyle.WaistFit
            Case 2
                'Concave Waist  
                modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
            Case Else
                'Convex Waist
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 1 / 4
                modFunctionCalls.AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select


        modFunctionCalls.AddLineBP(BSideHip, BSideHem)

        modMarkings.FilledRectangleMarking(BSideHip)

        dpP1.X = -gdBodyWidth ' Back
        dpP1.Y = BSideHem.Y

        modFunctionCalls.AddLineBP(BSideHem, dpP1)

        ' Back hem width plus gdBHemlineExt becomes the global back hemline.
        gdBHemline = modCalc.LINELENGTH(BSideHem, dpP1) + gdBHemlineExt

        ' Flounce depth is one band plus 0.5. Example: 6.33 gives 6.83. If NumTiers is outside 1
        ' to 3, LegDist stays 0 and the depth is 0.5.
        FlounceAllow = LegDist + 0.5

        Select Case udtStyleText.SkirtFlounce

            Case "Flounce"
                modHemlineTreatments.CircularRuffles(FlounceAllow)
            Case "Gathered", "Ruffle"
                modHemlineTreatments.StraightRuffles(FlounceAllow)
            Case "Pleated"
                modHemlineTreatments.KnifePleatedHem(FlounceAllow)
            Case "Handkerchief"
                modHemlineTreatments.HandkerchiefFlounce(FlounceAllow)
            Case "Petal"
                ' Petal takes the front width from FSideHip, set by the front routine if it ran
                ' first, and the back width from CB to the back side hip.
                modHemlineTreatments.PetalHemline(FlounceAllow, Math.Abs(FSideHip.X), gdBodyWidth - Math.Abs(BSideHip.X))

        End Select

    End Sub
    '----------------------------------------------------------------------------------
    'PURPOSE: Draw a Wrap Skirt Yoke
    '
    'code 114
    Friend Sub DressWYokeSkirtFront()

        ' draw front center
        '

        Dim FrontOver As Double

        ' The wrap yoke's CF corner is offset by 3, both across and up.
        FrontOver = 3

        ' Front wrap yoke. The yoke's lower edge runs from a CF point 3 above yoke depth,
        ' diagonally to a point 3 left at full depth, then curves to a side point 3 below the
        ' waist. The skirt on layer index 7 repeats that edge, and its corners go to WYokeGodet.
        ' Exceptions go to GeneralError.
        Try
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDartCalculations.GetHip(FHip, BHip)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            modCalcSkirtLengths.GetHemAllowance(HemAllowance)


            'find point below waist
            CfWaistPt.X = 0
            CfWaistPt.Y = 0

            CfYokePt.X = CfWaistPt.X
            ' Example: LYokeDepth 8 puts CfYokePt at (0, -5) and P0R at (-3, -8).
            CfYokePt.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - FrontOver)

            P0R.X = CfWaistPt.X - FrontOver
            P0R.Y = CfWaistPt.Y - udtSetting.LYokeDepth

            ' WaistFit 2 drops the side yoke point 3 straight down. Other fits place it 3 along
            ' the side arc from the waist.
            Select Case udtStyle.WaistFit
                Case 2
                    SsYokePt.X = gdpFSideWaist.X

                    SsYokePt.Y = gdpFSideWaist.Y - FrontOver

                Case Else
                    ' mid hip to find mid waist
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 1 / 4

                    ' Locate background Pt to Hips
                    modFunctionCalls.LocatePtArc(gdpFSideWaist, FMidHip, FSideHip, FrontOver, SsYokePt)
            End Select

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modFunctionCalls.AddLineBP(CfYokePt, P0R)


            ' Curved edge from the side yoke point to P0R through a point a quarter inch toward
            ' CF. A diamond marks the corner.
            dpP0.X = SsYokePt.X + 1 / 4
            dpP0.Y = SsYokePt.Y
            modFunctionCalls.AddArcBP(SsYokePt, dpP0, P0R)

            modMarkings.DrawDiamondMarking(P0R)

            ' Hem point straight below the wrap corner, handed to WYokeGodet.
            FCenterHem.X = P0R.X
            FCenterHem.Y = CfHem.Y

            modFunctionCalls.AddLineBP(gdpFSideWaist, SsYokePt)

            If (udtSetting.SeamAll > 0) Then
                modMarkings.DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 2)
            End If

            'No Seams for this piece
            giComponentFlag = ComponentFlag.GarmentNoSeams
            ' Skirt centre seam from the CF yoke point to the hem on 102, drawn with the no-seams
            ' flag.
            modDressDropSkirts.DropSkirtFrontSeams(CfYokePt, CfHem, 102, colUSFront)
            giComponentFlag = ComponentFlag.Garment

            '*******DRAW  SKIRT**************************
            modMarkings.GetLayer(iLayerNum, colLayerColor, 7)

            modFunctionCalls.AddLineBP(CfYokePt, P0R)

            dpP0.X = SsYokePt.X + 1 / 4
            dpP0.Y = SsYokePt.Y
            modFunctionCalls.AddArcBP(SsYokePt, dpP0, P0R)

            modMarkings.DrawDiamondMarking(P0R)

            ' Skirt side seam continues from the yoke point to the hip, straight or along the same
            ' arc.
            Select Case udtStyle.WaistFit
                Case 2
                    modFunctionCalls.AddLineBP(SsYokePt, FSideHip)
                Case Else
                    modFunctionCalls.AddArcBP(SsYokePt, FMidHip, FSideHip)
            End Select

            modMarkings.FilledRectangleMarking(FSideHip)

            modFunctionCalls.AddLineBP(FSideHip, FSideHem)

            giComponentFlag = ComponentFlag.GarmentNoSeams

            modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)

            giComponentFlag = ComponentFlag.Garment

            If (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(102, colLSFront, True)
            End If

            dpP0.X = -3.0
            dpP0.Y = P0R.Y - 3
            gsPieceName = "Skirt Front"
            modText.DrawText(dpP0, 102)

            dpP0.X = 0
            dpP0.Y = -4.0
            SeparatePieces(102, dpP0)

            ' Called after the skirt is separated, with the yoke side point, side hem, wrap corner
            ' and its hem point.
            modCollectionsHemTreatments.WYokeGodet(SsYokePt, FSideHem, P0R, FCenterHem)


        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '----------------------------------------------------------------------------------
    'PURPOSE: Draw a Wrap Skirt Yoke
    '
    'code 114
    Friend Sub DressWYokeSkirtBack()

        ' draw back center
        '
        Dim BackOver As Double

        ' Back wrap yoke mirrored from CB: the corner lies 3 toward the side at full yoke depth.
        ' It has no godet call and no Try block.
        BackOver = 3
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modDartCalculations.GetHip(FHip, BHip)

        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)

        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)


        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0

        CbYokePt.X = CbWaistPt.X
        ' Example: LYokeDepth 8 puts CbYokePt at (-gdBodyWidth, -5) and P0L 3 toward the side at
        ' -8.
        CbYokePt.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - BackOver)

        P0L.X = CbWaistPt.X + BackOver
        P0L.Y = CbWaistPt.Y - udtSetting.LYokeDepth


        Select Case udtStyle.WaistFit
            Case 2
                SsYokePt.X = gdpBSideWaist.X
                SsYokePt.Y = gdpBSideWaist.Y - BackOver
            Case Else
                ' mid hip to find mid waist
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 1 / 4

                ' Locate background Pt to Hips

                modFunctionCalls.LocatePtArc(gdpBSideWaist, BMidHip, BSideHip, BackOver, SsYokePt)
        End Select

        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modFunctionCalls.AddLineBP(CbYokePt, P0L)

        ' Arc middle a quarter inch toward CB from the side yoke point, mirroring the front.
        dpP0.X = SsYokePt.X - 1 / 4
        dpP0.Y = SsYokePt.Y
        modFunctionCalls.AddArcBP(SsYokePt, dpP0, P0L)

        modMarkings.DrawDiamondMarking(P0L)

        modFunctionCalls.AddLineBP(gdpBSideWaist, SsYokePt)

        giComponentFlag = ComponentFlag.GarmentNoSeams
        'No Seams for this piece
        modDressDropSkirts.DressDropSkirtBackSeams(CbYokePt, CbHem, 105, colUSBack)
        giComponentFlag = ComponentFlag.Garment

        '*******DRAW  SKIRT**************************
        modMarkings.GetLayer(iLayerNum, colLayerColor, 8)

        modFunctionCalls.AddLineBP(CbYokePt, P0L)

        dpP0.X = SsYokePt.X - 1 / 4
        dpP0.Y = SsYokePt.Y
        modFunctionCalls.AddArcBP(SsYokePt, dpP0, P0L)

        modMarkings.DrawDiamondMarking(P0L)

        Select Case udtStyle.WaistFit
            Case 2
                modFunctionCalls.AddLineBP(SsYokePt, BSideHip)
            Case Else
                modFunctionCalls.AddArcBP(SsYokePt, BMidHip, BSideHip)
        End Select

        modFunctionCalls.AddLineBP(BSideHip, BSideHem)

        modMarkings.FilledRectangleMarking(BSideHip)

        giComponentFlag = ComponentFlag.GarmentNoSeams
        modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)
        giComponentFlag = ComponentFlag.Garment

        If (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(105, colUSBack, True)
        End If

        ' Label 2 inside CB and 3 below the wrap corner.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = P0L.Y - 3
        gsPieceName = "Skirt Back"
        modText.DrawText(dpP0, 105)

        dpP0.X = gdBackXOffset
        dpP0.Y = -4.0
        SeparatePieces(105, dpP0)

    End Sub
    '-------------------------------------------------------------------------
    'PURPOSE: Draw a Fringed Skirt- Front
    'code 108
    Friend Sub DressFringedSkirtFront()

        ' Front fringed skirt. ULength 4 starts the piece at hip level, with a CF seam and a
        ' straight top, and labels, seams and separates it on 108. Other lengths draw the usual
        ' waist-to-hip side curve. Fringe markings follow in both cases. Exceptions go to
        ' GeneralError.
        Try

            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            modDressDropSkirts.GetDropFrontWaistHip(FSideWaist, FSideHip)

            modCalcSkirtLengths.CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)


            modDartCalculations.GetHip(FHip, BHip)

            ' WaistFit 2 uses the global side waist X, and other fits sit 0.75 in from the hip.
            Select Case udtStyle.WaistFit
                Case 2
                    ' concave waist
                    FSideWaist.X = gdpFSideWaist.X
                Case Else
                    ' convex
                    FSideWaist.X = FSideHip.X + 0.75
            End Select

            FSideWaist.Y = 0

            Select Case udtStyle.ULength
                ' For ULength 4 the side waist collapses onto the hip, so the top edge runs
                ' straight from CF waist to hip.
                Case 4

                    modDressDropSkirts.DropSkirtFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

                    FSideWaist.X = FSideHip.X
                    FSideWaist.Y = FSideHip.Y

                    modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)

                Case Else
                    ''***************************************************************
                    Select Case udtStyle.WaistFit
                        Case 2
                            'Concave Waist  
                            modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
                        Case Else
                            'Convex Waist
                            FMidHip.X = FSideHip.X
                            FMidHip.Y = FSideHip.Y + 1 / 4
                            modFunctionCalls.AddArcBP(FSideWaist, FMidHip, FSideHip)
                    End Select

            End Select

            modFunctionCalls.AddLineBP(FSideHip, FSideHem)
            modMarkings.FilledRectangleMarking(FSideHip)

            modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)

            If udtStyle.ULength = 4 Then
                ' Piece not included in style notes or store garment data
                dpP0.X = -4.0
                dpP0.Y = CfWaistPt.Y - 4
                gsPieceName = "Skirt Front"
                modText.DrawText(dpP0, 108)

                If (udtSetting.SeamAll > 0) Then
                    modMarkings.AddSeams(108, colLFront, True)
                End If


                ' The piece is moved only for garment type 16.
                If giGarmentType = 16 Then
                    dpP0.X = 0
                    dpP0.Y = -3.0
                    SeparatePieces(108, dpP0)
                End If


            End If

            ' Fringe markings from the CF hem and side hip.
            modSheathSideseams.DrawFrontFringeMarkings(CfHem, FSideHip)

        Catch ex As Exception
            ' Get the Error Message
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    '----------------------------------------------------------------------------------------
    'PURPOSE: Draw a Fringed Skirt Back
    'code 108
    Friend Sub DressFringedSkirtBack()

        ' Back fringed skirt, mirrored at CB. For ULength 4 the seams, label and separation use
        ' the layer from GetLayer index 2. A trim is then added according to
        ' udtStyleText.TrimType. There is no Try block here.
        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        modDressDropSkirts.GetDropBackWaistHip(BSideWaist, BSideHip)

        modCalcSkirtLengths.CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)


        modDartCalculations.GetHip(FHip, BHip)

        Select Case udtStyle.WaistFit
            Case 2
                'Concave Back Waist  
                BSideWaist.X = gdpBSideWaist.X
            Case Else
                'Convex Back Waist 
                BSideWaist.X = -(gdBodyWidth - BHip + 0.75)
        End Select

        BSideWaist.Y = 0

        Select Case udtStyle.ULength
            Case 4

                ' For ULength 4 the back side waist collapses onto the hip, as on the front.
                modDressDropSkirts.DropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

                BSideWaist.X = BSideHip.X
                BSideWaist.Y = BSideHip.Y

                modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)

            Case Else

                Select Case udtStyle.WaistFit
                    Case 2
                        'Concave Back Waist  

                        modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                    Case Else
                        'Convex Back Waist
                        BMidHip.X = BSideHip.X
                        BMidHip.Y = BSideHip.Y + 1 / 4

                        modFunctionCalls.AddArcBP(BSideWaist, BMidHip, BSideHip)
                End Select

        End Select


        modFunctionCalls.AddLineBP(BSideHip, BSideHem)

        modMarkings.FilledRectangleMarking(BSideHip)

        modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)


        If udtStyle.ULength = 4 Then
            If (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(iLayerNum, colLayerColor, True)
            End If

            '****************************************
            ' Piece not included in style notes or store garment data
            gsPieceName = "Skirt Back"
            dpP0.X = -(gdBodyWidth - 2.0)
            dpP0.Y = CbWaistPt.Y - 4
            modText.DrawText(dpP0, iLayerNum)

            ' Standard back offset, with Y replaced by -3 for garment type 16.
            GetSeparatePiecesBackOffset(dpP0)

            If giGarmentType = 16 Then
                dpP0.Y = -3.0
            End If

            SeparatePieces(iLayerNum, dpP0)

        End If

        modSheathSideseams.DrawBackFringeMarkings(CbHem, BSideHip)

        Select Case udtStyleText.TrimType

            Case "Fringe"
                ' The fringe template is as long as both global hemlines together and 1 wide, on
                ' layer 175. Example: hemlines 20 and 22 give 42, and the template drops to -44.
                modFacings.RectangleTemplate(gdFHemline + gdBHemline, 1, "Fringe Template", 175, colTrim2)
                dpP0.X = 6
                dpP0.Y = -(gdFHemline + gdBHemline + 2)
                SeparatePieces(175, dpP0)

            Case "Flounces"
                ' Other trims use a fixed allowance of 5.5.
                modHemlineTreatments.CircularRuffles(5.5)

            Case "Ruffles"
                modHemlineTreatments.StraightRuffles(5.5)

            Case "Pleats"
                modHemlineTreatments.KnifePleatedHem(5.5)

            Case "Petals"
                ' Petals reads the front hip X from FSideHip, so the front routine should run
                ' first, and uses the CB-to-back-side distance for the back width.
                modHemlineTreatments.PetalHemline(5.5, Math.Abs(FSideHip.X), gdBodyWidth - Math.Abs(BSideHip.X))

        End Select

    End Sub
End Module
