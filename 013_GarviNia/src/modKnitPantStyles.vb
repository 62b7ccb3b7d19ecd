''' <summary>
''' Draws the front and back lower-body pattern pieces for several knit and stretch-woven pant
''' styles: plain knit slacks, princess-seam pants, pegged slacks, stretch-yoke pants and boyfriend
''' slacks. Each routine follows the same path: it sets the CAD layer and color, refills the shared
''' module-level points from GetKnitPantDimensions, gets the side-seam and inseam hem points and the
''' knee-line points, and then draws the waist, side hip, crotch curve, leg seams and hem. It
''' finishes by adding seams and a label and moving the piece with SeparatePieces. The module-level
''' Point2d and Double fields are scratch state shared by all routines, and each routine refills
''' them at its start instead of passing values between routines. Measured results such as waist,
''' yoke, crotch and knee lengths go into global gd variables. When giGarmentType is 5, pieces are
''' moved by offsets chosen from udtStyle.ULength and may be transferred to upper layers with
''' ChangeJumpsuitLayers.
''' </summary>
Module modKnitPantStyles
    ''' <summary>
    ''' Half of the front princess dart opening, used only in the garment type 5, ULength 0 case to
    ''' place LDart1 and RDart1 either side of DartPt1.
    ''' </summary>
    Dim FWDart As Double
    ''' <summary>
    ''' Half of the back princess dart opening, used the same way as FWDart but for the back piece.
    ''' </summary>
    Dim BWDart As Double
    ''' <summary>
    ''' Set by the princess front routine to the center-seam X at the hem level Ss.Y.
    ''' </summary>
    Dim FCenterHem As Point2d
    ''' <summary>
    ''' Set by the princess back routine to LDart1's X at the hem level Ss.Y.
    ''' </summary>
    Dim BCenterHem As Point2d
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim CfWaistPt As Point2d
    Dim BSideWaist As Point2d
    Dim SsAtKnee As Point2d
    Dim InseamAtKnee As Point2d
    Dim BCrotchPt As Point2d
    ''' <summary>
    ''' Waist, grain offset, hem and crotch extension values filled with the points by
    ''' GetKnitPantDimensions. FGrain and BGrain are horizontal offsets from the side hip to the
    ''' grainline, and FHem and BHem are halved to center cuffs and the boyfriend grainlines.
    ''' </summary>
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim CbWaistPt As Point2d
    Dim FSideWaist As Point2d
    ''' <summary>
    ''' Waist ends and apex of the single princess seam dart. When the dart has no opening, all
    ''' three share one X, so the dart collapses into one cut line between the center and side
    ''' pieces.
    ''' </summary>
    Dim LDart1 As Point2d
    Dim DartPt1 As Point2d
    Dim RDart1 As Point2d
    ''' <summary>
    ''' Scratch points reused for temporary lines, markings, text positions and separation offsets.
    ''' A value holds only until the next assignment, so reading them later in a routine gives
    ''' whatever was set last.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    ''' <summary>
    ''' Side-seam and inseam hem points, set by the pant-length routine before the knee line is
    ''' found, because GetFrontKneeLine and GetBackKneeLine take them as inputs.
    ''' </summary>
    Dim Ss As Point2d
    Dim Inseam As Point2d
    ''' <summary>
    ''' Arc length of the crotch curve from mid hip to crotch point. It is added to the straight
    ''' center segment to give the full crotch length.
    ''' </summary>
    Dim LegLength As Double
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FMidSideHip As Point2d
    Dim BMidSideHip As Point2d
    Dim FCrotchPt As Point2d
    Dim P0 As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    '******************************************************************************************
    'This module will draw the knit and stretchwoven styles
    'Module Created Date: 10/01/2018
    '******************************************************************************************
    Friend Sub KnitSlacksFront()
        ' Draws the knit slacks front on LFrontLayer. Any exception is caught and reported through
        ' GeneralError together with this method's name, so a failed drawing does not propagate.
        Try
            ' The layer and color are set first so that every entity added below lands on the
            ' front piece's layer.
            gActiveCAD.SetLayer(-1, LFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)

            ' Fills the shared body points and measures. Every later step reads them, so this call
            ' must come before the length and knee routines.
            GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                            FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
                            BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

            ' Sets Ss and Inseam, which GetFrontKneeLine needs as inputs on the next line.
            SlackFrontPantLength(Ss, Inseam)

            ' Produces SsAtKnee and InseamAtKnee from the side waist, hip, crotch, grain and hem
            ' values.
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' The arc's middle point sits 0.25 above the side hip on the same X, so the
            ' waist-to-hip side curve bows slightly. For example, a hip at (10, 30) gives (10,
            ' 30.25).
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            ' Casing styles hand the waist to DrawPantsFrontCasing. Elastic styles draw the waist
            ' here and record gdFWaistLength. Any other LWaist value gets no waist line from this
            ' routine.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12 'Waistband, CasingE, CasingI, CasingITape
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                    ' For a seated figure with a positive CfDrop, the waist becomes two arcs that
                    ' meet at the waist midpoint. Each arc starts at one end, passes a point 0.25
                    ' inward at that end's height, and ends at the midpoint. gdFWaistLength is the
                    ' sum of the two arc lengths.
                    If udtMeas.SeatedFigure And udtSetting.CfDrop > 0 Then
                        LocateMid(CfWaistPt, FSideWaist, dpP0)
                        dpP1.X = FSideWaist.X + 0.25
                        dpP1.Y = FSideWaist.Y
                        AddArcBP(FSideWaist, dpP1, dpP0)
                        gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)

                        dpP1.X = CfWaistPt.X - 0.25
                        dpP1.Y = CfWaistPt.Y
                        AddArcBP(CfWaistPt, dpP1, dpP0)

                        gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                    Else
                        ' Straight waist, so the recorded length is simply the distance between
                        ' the two waist points.
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
            End Select

            ' WaistFit 2 always gives a straight side line. Otherwise an arc through FMidSideHip
            ' is used, except when the waist and hip share an X, because then all three points lie
            ' on one vertical line and no arc can pass through them.
            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    If FSideWaist.X = FSideHip.X Then
                        AddLineBP(FSideWaist, FSideHip)
                    Else
                        AddArcBP(FSideWaist, FMidSideHip, FSideHip)
                    End If
            End Select


            ' For garment type 1, markings run along the hip level from the mid-hip X to the side
            ' hip.
            If giGarmentType = 1 Then
                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y
                DrawMarkings(dpP0, FSideHip)
            End If

            ' After the hip point is marked, a straight side seam continues 1 + HipShape below it.
            ' For example, a HipShape of 0.5 extends it 1.5 down.
            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            ' The knee line is drawn only when the finished length exceeds KneeDepth minus the
            ' crotch depth. With PantsFinLength 30, KneeDepth 22 and gdCrotchDepth 10, the test is
            ' 30 > 12, so the line is drawn and its length stored in gdFKneeWidth.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' The grainline is vertical at FGrain from the side hip and runs from hip level to 2
            ' above the hem level. A side hip X of 10 with FGrain 4 places it at X 14.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' The crotch curve is an arc through FMidCrotch. gdFCrotchLength adds the straight
            ' center-front segment to the arc, so a segment of 7 and an arc of 5 give 12.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' The leg seams use the hem points from SlackFrontPantLength and the knee Y from
            ' GetFrontKneeLine, so this call must come after both.
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            ' With a curved hem, Jean, Straight and Slim Leg get a rolled cuff, and other leg
            ' styles get no hem from this block. Every other PantsHemline value uses
            ' DrawPantsFrontHemline.
            If udtStyle.PantsHemline = 5 Then 'Curved Hem
                Select Case udtStyle.PantLegStyle
                    Case 2 'Jean
                        ' The Jean cuff receives the bottom of the hip extension and a point
                        ' derived from the crotch extension, with X at FCrotchExt - 0.75 and Y at
                        ' FCrotchExt below the crotch point. With FCrotchExt 2 and a crotch Y of
                        ' 20, that point is (1.25, 18).
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4 'Straight, Slim Leg
                        ' The straight-leg cuff point sits at knee level, offset from the
                        ' grainline by half the hem plus KneeCir. A side hip X of 10, FGrain 4,
                        ' FHem 8 and KneeCir 0.5 give X 18.5, and the Y is the side waist Y minus
                        ' KneeDepth plus SsDrop.
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            ' Seated-figure adjustments: a crotch tuck between the mid hip and the side hip, then
            ' a front hip dart at the side seam.
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)

            If udtMeas.SeatedFigure Then

                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            ' For garment type 5, the offset passed to SeparatePieces depends on ULength. It is
            ' -(CfWaistPt.Y + 3) for tunic or hip length and -(CfWaistPt.Y + 7) for fingertip
            ' length, so a waist Y of 40 gives -43 or -47. Those two cases add seams before the
            ' move. Every other ULength moves by -CfWaistPt.Y, transfers the piece to UFrontLayer,
            ' adds seams there and stores the waist height in gdSloperYOffset.
            If giGarmentType = 5 Then
                Select Case udtStyle.ULength
                    Case 1, 3 'Tunic Length, Hip Length
                        If udtSetting.SeamAll > 0 Then AddSeams(LFrontLayer, colLFront, True)
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 3)

                        SeparatePieces(LFrontLayer, dpP0)
                    Case 2 'Fingertip Length
                        If udtSetting.SeamAll > 0 Then AddSeams(LFrontLayer, colLFront, True)
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 7)

                        SeparatePieces(LFrontLayer, dpP0)
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = -CfWaistPt.Y

                        SeparatePieces(LFrontLayer, dpP0)

                        ChangeJumpsuitLayers(LFrontLayer, UFrontLayer)
                        If udtSetting.SeamAll > 0 Then AddSeams(UFrontLayer, colUFront, True)
                        gdSloperYOffset = CfWaistPt.Y
                End Select
            Else
                ' Other garment types place the label at half the side-hip X and one unit below
                ' the front dart depth, then add seams without moving the piece.
                dpP0.X = FSideHip.X / 2
                dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
                gsPieceName = "Front"
                DrawStyleText(dpP0, LFrontLayer)
                If udtSetting.SeamAll > 0 Then AddSeams(LFrontLayer, colLFront, True)
            End If
        Catch ex As Exception
            Dim strProcName As String

            strProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub KnitSlacksBack()
        ' Back counterpart of the knit slacks front, drawn on LBackLayer from the back points and
        ' SlackBackPantLength. The back is mirrored in X, so grainline and cuff offsets are
        ' subtracted from the side hip. There is no Try block here, so an exception reaches the
        ' caller.
        gActiveCAD.SetLayer(-1, LBackLayer)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                        FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
                        BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        SlackBackPantLength(Ss, Inseam)

        ' The knee points must be computed after SlackBackPantLength has set Ss and Inseam.
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        ' Elastic back waists are always straight; there is no seated-figure curve on the back.
        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12 'Waistband, CasingE, CasingI, CasingITape
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        ' WildCut forces a straight side line from waist to hip. Otherwise WaistFit 2 also gives a
        ' straight line, and any other value gives an arc through BMidSideHip without the equal-X
        ' check used on the front.
        If udtStyle.WildCut Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If

        ' The back hip dart is drawn before the markings and grainline, whereas the front draws
        ' its hip dart after the hem.
        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)

        If giGarmentType = 1 Then
            dpP0.X = BMidHip.X
            dpP0.Y = BSideHip.Y
            DrawMarkings(dpP0, BSideHip)
        End If

        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        ' The back grainline sits BGrain toward negative X from the side hip. A side hip X of -10
        ' with BGrain 4 gives X -14.
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        ' Uses the same length-versus-knee test as the front before drawing the back knee line and
        ' storing gdBKneeWidth.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        ' For garment type 5 with ULength 0, the straight center-back line above the mid hip is
        ' not drawn. gdBCrotchLength below still includes that segment's length in every case.
        If giGarmentType = 5 Then
            If udtStyle.ULength <> 0 Then AddLineBP(BMidHip, CbWaistPt)
        Else
            AddLineBP(BMidHip, CbWaistPt)
        End If

        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        If udtStyle.PantsHemline = 5 Then 'Curved Hem
            Select Case udtStyle.PantLegStyle
                Case 2 'Jean
                    dpP0.X = BSideHip.X
                    ' The Jean back cuff point sits HipDepth + 1 below the side waist, and its
                    ' second point is the crotch point itself rather than a value derived from the
                    ' crotch extension.
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y

                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4 'Straight, Slim Leg
                    ' This is the mirror of the front formula, X = BSideHip.X - BGrain - BHem/2 -
                    ' KneeCir. With -10, 4, 8 and 0.5, the result is -18.5.
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        ' For garment type 5, the X offset is gdBackXOffset and the Y offset follows the same
        ' ULength rules as the front. Tunic, hip and fingertip lengths get seams before the move,
        ' and other lengths are moved to UBackLayer and seamed there.
        If giGarmentType = 5 Then
            dpP0.X = gdBackXOffset
            Select Case udtStyle.ULength
                Case 1, 3 'Tunic Length, Hip Length
                    If udtSetting.SeamAll > 0 Then AddSeams(LBackLayer, colLBack, True)
                    dpP0.Y = -(CfWaistPt.Y + 3)
                    SeparatePieces(LBackLayer, dpP0)
                Case 2 'Fingertip Length
                    If udtSetting.SeamAll > 0 Then AddSeams(LBackLayer, colLBack, True)
                    dpP0.Y = -(CfWaistPt.Y + 7)
                    SeparatePieces(LBackLayer, dpP0)
                Case Else
                    dpP0.Y = -CfWaistPt.Y
                    SeparatePieces(LBackLayer, dpP0)

                    ChangeJumpsuitLayers(LBackLayer, UBackLayer)
                    If udtSetting.SeamAll > 0 Then AddSeams(UBackLayer, colUBack, True)
            End Select

        Else
            ' The label is placed 2 inside the body width and 4 below the center-back waist. The
            ' piece is then seamed and separated by an X offset of FSideHip.X.
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CbWaistPt.Y - 4
            gsPieceName = "Back"
            DrawText(dpP0, LBackLayer)

            If udtSetting.SeamAll > 0 Then AddSeams(LBackLayer, colLBack, True)

            dpP0.X = FSideHip.X
            dpP0.Y = 0
            SeparatePieces(LBackLayer, dpP0)
        End If

        ' gdSloperXOffset takes the last X stored in dpP0, which is gdBackXOffset for garment type
        ' 5 and FSideHip.X otherwise.
        gdSloperXOffset = dpP0.X
    End Sub

    Friend Sub KnitPrincessSeamPantFront()
        ' Draws the princess-seam front as two pieces: the center front on LFrontLayer and the
        ' side front on LSFrontLayer, joined by a vertical seam from the dart apex to the hem. The
        ' dart points are located first, and then each piece is drawn on its own layer. The shared
        ' seam and the knee line are split so that each layer gets its own edge. Exceptions are
        ' reported through GeneralError.
        Try
            GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                            FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
                            BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' In garment type 5 with ULength 0, the dart opens FWDart either side of the X from
            ' GetFrontDartPoint. ULength 3 takes its dart ends from the stored empire dart X
            ' values. Every other case makes a zero-width dart at FDartPosition along the waist.
            If giGarmentType = 5 Then
                If udtStyle.ULength = 0 Then
                    GetFrontDartPoint(DartPt1, dpP0)
                    ' The dart width comes from FWaist and the absolute side-hip X and is then
                    ' halved for each side. A width of 2 with the apex at X 6 puts RDart1 at 7 and
                    ' LDart1 at 5.
                    FWDart = GetFrontDartWidth(FWaist, Math.Abs(FSideHip.X))

                    If FWDart <> 0 Then FWDart = FWDart / 2

                    RDart1.X = DartPt1.X + FWDart
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = DartPt1.X - FWDart
                    LDart1.Y = RDart1.Y
                    ' The Y that GetFrontDartPoint gave DartPt1 is replaced here, putting the apex
                    ' LFDartLength below the center-front waist.
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
                ElseIf udtStyle.ULength = 3 Then 'Empire
                    GetFrontDartPoint(DartPt1, dpP0)

                    RDart1.X = gdpEmpireFRDart.X
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = gdpEmpireFLDart.X
                    LDart1.Y = RDart1.Y
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
                Else
                    ' Locate places RDart1 on the waist between CfWaistPt and FSideWaist using
                    ' FDartPosition. Its Y is then forced to the center-front waist level, and
                    ' LDart1 and DartPt1 take the same X.
                    Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = RDart1.X
                    LDart1.Y = RDart1.Y
                    DartPt1.X = RDart1.X
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
                End If
            Else
                Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
                RDart1.Y = CfWaistPt.Y
                LDart1.X = RDart1.X
                LDart1.Y = RDart1.Y
                DartPt1.X = RDart1.X
                DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
            End If

            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            ' Center-seam hem point directly below the center-front dart end.
            FCenterHem.X = RDart1.X
            FCenterHem.Y = Ss.Y

            ' All of the center-front piece's outline below is drawn on this layer.
            gActiveCAD.SetLayer(-1, LFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)

            ' Elastic waists draw only the center-front piece's waist, from CfWaistPt to RDart1.
            ' gdFWaistLength, however, is measured across the whole front to FSideWaist.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12 'Waistband, CasingE, CasingI, CasingITape
                    DrawPantsGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, FSideHip)
                Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' The layer and color are set again before the dart and crotch lines so that they land
            ' on the center-front layer whichever waist branch ran.
            gActiveCAD.SetLayer(-1, LFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)

            ' The center-front seam edge runs from the dart end down to the apex, which is marked
            ' with a filled circle, then straight down to the hem level.
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            ' The center piece's share of the knee line runs from the seam X to InseamAtKnee. The
            ' side piece adds its share later, so gdFKneeWidth ends as the sum of both parts.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, InseamAtKnee)
                gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)
            End If

            ' The center-front grainline sits 1 to the positive-X side of the seam and starts at
            ' hip depth below the waist.
            dpP0.X = DartPt1.X + 1
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = dpP0.X
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' For a seated figure, a center line marks the hip level between the mid hip and the
            ' seam, with matching markings 0.5 above and 0.5 below it.
            If udtMeas.SeatedFigure Then 'Draws the front side seam center dart
                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X
                dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)

                ' marks the slide seam of slim fit pants
                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)

                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)
            End If

            ' From here on, the entities belong to the side front piece.
            gActiveCAD.SetLayer(-1, LSFrontLayer)
            gActiveCAD.SetColor(-1, colLSFront)

            ' Elastic waists give the side front its waist from FSideWaist to LDart1.
            Select Case udtStyle.LWaist
                Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                    AddLineBP(FSideWaist, LDart1)
            End Select

            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select

            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            ' When the style text is "Side Placket", the extension below the side hip is drawn as
            ' a marking instead of a cut line.
            If udtStyleText.LStyle = "Side Placket" Then
                DrawMarkings(FSideHip, dpP1)
            Else
                AddLineBP(FSideHip, dpP1)
            End If

            ' The seam from the apex to the hem is drawn again on this layer so that the side
            ' front has its own copy of the shared edge.
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(SsAtKnee, dpP1)
                ' For example, 4.5 from the center piece plus 5 from the side piece gives a
                ' gdFKneeWidth of 9.5.
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If

            ' The side front grainline sits FGrain - 2 from the side hip, so FGrain 4 places it 2
            ' from the hip.
            dpP0.X = FSideHip.X + (FGrain - 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            DrawPrincessPantsFrontSSInseam(DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt,
                                        FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            ' Only Straight, Jean and Soft Slim Knee get a princess hemline; other leg styles get
            ' no hem from this routine.
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5 'Straight, Jean, Soft Slim Knee
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, Inseam)
            End Select

            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(DartPt1, FSideHip)

            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)

            ' In garment type 5, tunic, hip and fingertip lengths seam both layers before moving
            ' them, and the side front is moved 4 further in negative X. Other lengths take the
            ' side front's X from GetSeparatePiecesFrontOffset and reset Y to the waist offset.
            ' ULength 0 moves both layers to the upper layers, and seams are then added to the
            ' upper layers.
            If giGarmentType = 5 Then
                Select Case udtStyle.ULength
                    Case 1, 3 'Tunic Length, Hip Length
                        If udtSetting.SeamAll > 0 Then AddSeams(LFrontLayer, colLFront, True)
                        If udtSetting.SeamAll > 0 Then AddSeams(LSFrontLayer, colLSFront, True)
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 3)
                        SeparatePieces(LFrontLayer, dpP0)

                        dpP0.X = -4
                        SeparatePieces(LSFrontLayer, dpP0)
                    Case 2 'Fingertip Length
                        If udtSetting.SeamAll > 0 Then AddSeams(LFrontLayer, colLFront, True)
                        If udtSetting.SeamAll > 0 Then AddSeams(LSFrontLayer, colLSFront, True)
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 7)
                        SeparatePieces(LFrontLayer, dpP0)

                        dpP0.X = -4
                        SeparatePieces(LSFrontLayer, dpP0)
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = -CfWaistPt.Y

                        SeparatePieces(LFrontLayer, dpP0)

                        GetSeparatePiecesFrontOffset(dpP0)
                        dpP0.Y = -CfWaistPt.Y
                        SeparatePieces(LSFrontLayer, dpP0)

                        If udtStyle.ULength = 0 Then
                            ChangeJumpsuitLayers(LFrontLayer, UFrontLayer)
                            ChangeJumpsuitLayers(LSFrontLayer, USFrontLayer)
                        End If

                        If udtSetting.SeamAll > 0 Then AddSeams(UFrontLayer, colUFront, True)
                        If udtSetting.SeamAll > 0 Then AddSeams(USFrontLayer, colUSFront, True)
                End Select
                ' Stored as the negative waist height, which matches the Y offset used in the Case
                ' Else move.
                gdSloperYOffset = -CfWaistPt.Y
            Else
                ' Outside garment type 5, both pieces are labeled one unit below the dart depth,
                ' seamed, and only the side front is moved by -4 in X.
                dpP0.X = FSideHip.X + (FGrain + 0.5)
                dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
                gsPieceName = "Front"
                DrawStyleText(dpP0, LFrontLayer)

                dpP0.X = FSideHip.X + 2
                dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
                gsPieceName = "Side Front"
                DrawText(dpP0, LSFrontLayer)

                If udtSetting.SeamAll > 0 Then AddSeams(LFrontLayer, colLFront, True)
                If udtSetting.SeamAll > 0 Then AddSeams(LSFrontLayer, colLSFront, True)

                dpP0.X = -4
                dpP0.Y = 0
                SeparatePieces(LSFrontLayer, dpP0)
            End If
        Catch ex As Exception
            Dim strProcName As String

            strProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub KnitPrincessSeamPantBack()
        ' Back counterpart of the princess front, with the center back on LBackLayer and the side
        ' back on LSBackLayer. The dart roles are mirrored: LDart1 ends the center-back waist and
        ' RDart1 the side-back waist. There is no Try block, so exceptions reach the caller.
        GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                        FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
                        BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        SlackBackPantLength(Ss, Inseam)

        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        If giGarmentType = 5 Then
            If udtStyle.ULength = 0 Then
                GetBackDartPoint(DartPt1, dpP0)
                ' The back dart width is computed from BWaist and the body width less the absolute
                ' side-hip X. A body width of 20 with a side hip at -9 passes 11, and the result
                ' is halved for each side.
                BWDart = GetBackDartWidth(BWaist, gdBodyWidth - Math.Abs(BSideHip.X))
                If BWDart <> 0 Then BWDart = BWDart / 2
                LDart1.X = DartPt1.X - BWDart
                LDart1.Y = CbWaistPt.Y
                RDart1.X = DartPt1.X + BWDart
                RDart1.Y = LDart1.Y
                ' The apex sits LBDartLength below the center-back waist, replacing the Y from
                ' GetBackDartPoint.
                DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
            ElseIf udtStyle.ULength = 3 Then 'Empire
                GetBackDartPoint(DartPt1, dpP0)

                RDart1.X = gdpEmpireBRDart.X
                RDart1.Y = CbWaistPt.Y
                LDart1.X = gdpEmpireBLDart.X
                LDart1.Y = RDart1.Y
                DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
            Else
                ' Locate places LDart1 between CbWaistPt and BSideWaist using BDartPosition. The
                ' other two dart points copy its X, giving a single cut line.
                Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
                LDart1.Y = CbWaistPt.Y
                RDart1.X = LDart1.X
                RDart1.Y = LDart1.Y
                DartPt1.X = RDart1.X
                DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
            End If
        Else
            Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
            LDart1.Y = CbWaistPt.Y
            RDart1.X = LDart1.X
            RDart1.Y = LDart1.Y
            DartPt1.X = RDart1.X
            DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
        End If

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        ' Center-back hem point directly below the center-back dart end.
        BCenterHem.X = LDart1.X
        BCenterHem.Y = Ss.Y

        gActiveCAD.SetLayer(-1, LBackLayer)
        gActiveCAD.SetColor(-1, colLBack)

        ' Elastic waists draw only the center-back piece's waist to LDart1, while gdBWaistLength
        ' records the full back waist to BSideWaist.
        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12 'Waistband, CasingE, CasingI, CasingITape
                DrawPantsGoredBackCasing(CbWaistPt, BSideWaist, LDart1, BSideHip)
            Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                AddLineBP(CbWaistPt, LDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        ' The layer and color are reset so that the center-back seam, crotch and grainline land on
        ' LBackLayer.
        gActiveCAD.SetLayer(-1, LBackLayer)
        gActiveCAD.SetColor(-1, colLBack)

        ' The center-back seam edge runs from the dart end to the apex, then straight down to the
        ' hem level.
        AddLineBP(LDart1, DartPt1)

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)

        ' The center piece's share of the back knee line runs from InseamAtKnee to the seam X. The
        ' side piece's share is added later.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP1.X = DartPt1.X
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(InseamAtKnee, dpP1)

            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        ' This follows the same rule as the plain back: the center-back segment above the mid hip
        ' is skipped only for garment type 5 with ULength 0, but its length still counts in
        ' gdBCrotchLength.
        If giGarmentType = 5 Then
            If udtStyle.ULength <> 0 Then AddLineBP(BMidHip, CbWaistPt)
        Else
            AddLineBP(BMidHip, CbWaistPt)
        End If

        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        ' The center-back grainline sits BGrain + 2 toward negative X from the side hip. A side
        ' hip at -10 with BGrain 4 gives -16.
        dpP0.X = BSideHip.X - (BGrain + 2)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain + 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        ' From here on, the entities belong to the side back piece.
        gActiveCAD.SetLayer(-1, LSBackLayer)
        gActiveCAD.SetColor(-1, colLSBack)

        Select Case udtStyle.LWaist
            Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                AddLineBP(BSideWaist, RDart1)
        End Select

        Select Case udtStyle.WaistFit
            Case 2
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                AddArcBP(BSideWaist, BMidSideHip, BSideHip)
        End Select

        FilledRectangleMarking(BSideHip)

        ' This is the side back's dart leg. Its apex gets a filled rectangle, whereas the princess
        ' front marks the apex with a circle.
        AddLineBP(RDart1, DartPt1)

        FilledRectangleMarking(DartPt1)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        If udtStyleText.LStyle = "Side Placket" Then
            DrawMarkings(BSideHip, dpP1)
        Else
            AddLineBP(BSideHip, dpP1)
        End If

        ' The apex-to-hem seam is repeated on the side back layer so that this piece has its own
        ' copy of the shared edge.
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = DartPt1.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(SsAtKnee, dpP0)
            ' Adds the side back's knee segment, from SsAtKnee to the seam X, to the center
            ' piece's part.
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If

        ' The side back grainline sits BGrain - 2 toward negative X from the side hip. A side hip
        ' at -10 with BGrain 4 gives -12.
        dpP0.X = BSideHip.X - (BGrain - 2)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain - 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        DrawPrincessPantsBackSSInseam(DartPt1, BSideHip, BSideWaist, BCrotchExt,
                                    BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5 'Straight, Jean, Soft Slim Knee
                DrawPrincessPantsBackHemline(DartPt1, Ss, Inseam)
        End Select

        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)

        ' For tunic, hip and fingertip lengths, the back moves to gdBackXOffset - 3 and the side
        ' back to gdBackXOffset, with gdSideBackXOffset updated to match, so the two pieces end up
        ' 3 apart. Other lengths use the existing gdSideBackXOffset for the side back.
        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case 1, 3 'Tunic Length, Hip Length
                    If udtSetting.SeamAll > 0 Then AddSeams(LBackLayer, colLBack, True)
                    If udtSetting.SeamAll > 0 Then AddSeams(LSBackLayer, colLSBack, True)
                    dpP0.X = gdBackXOffset - 3
                    dpP0.Y = -(CfWaistPt.Y + 3)
                    gdSideBackXOffset = gdBackXOffset
                    SeparatePieces(LBackLayer, dpP0)
                    dpP0.X = gdSideBackXOffset
                    SeparatePieces(LSBackLayer, dpP0)
                Case 2 'Fingertip Length
                    If udtSetting.SeamAll > 0 Then AddSeams(LBackLayer, colLBack, True)
                    If udtSetting.SeamAll > 0 Then AddSeams(LSBackLayer, colLSBack, True)
                    dpP0.X = gdBackXOffset - 3
                    dpP0.Y = -(CfWaistPt.Y + 7)
                    gdSideBackXOffset = gdBackXOffset
                    SeparatePieces(LBackLayer, dpP0)

                    dpP0.X = gdSideBackXOffset
                    SeparatePieces(LSBackLayer, dpP0)
                Case Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -CfWaistPt.Y
                    SeparatePieces(LBackLayer, dpP0)

                    dpP0.X = gdSideBackXOffset
                    SeparatePieces(LSBackLayer, dpP0)

                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(LBackLayer, UBackLayer)
                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(LSBackLayer, USBackLayer)

                    If udtSetting.SeamAll > 0 Then AddSeams(UBackLayer, colUBack, True)
                    If udtSetting.SeamAll > 0 Then AddSeams(USBackLayer, colUSBack, True)
            End Select
        Else
            ' Outside garment type 5, the labels sit 1 and 4 inside the body width. The pieces are
            ' separated by FSideHip.X - 5 and FSideHip.X - 2, so a side hip X of 10 gives 5 and 8.
            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = CbWaistPt.Y - 4
            gsPieceName = "Back"
            DrawText(dpP0, LBackLayer)

            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = CbWaistPt.Y - 4
            gsPieceName = "Side Back"
            DrawText(dpP0, LSBackLayer)

            If udtSetting.SeamAll > 0 Then AddSeams(LBackLayer, colLBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(LSBackLayer, colLSBack, True)

            dpP0.X = FSideHip.X - 5
            dpP0.Y = 0
            SeparatePieces(LBackLayer, dpP0)

            dpP0.X = FSideHip.X - 2
            dpP0.Y = 0
            SeparatePieces(LSBackLayer, dpP0)
        End If
    End Sub

    Friend Sub PeggedSlacksFront()
        ' Pegged slacks front: the same outline steps as the knit slacks front, but the side line
        ' from waist to hip is always straight. There is no seated-figure waist curve, crotch
        ' tuck, hip dart or garment-type-1 marking. Exceptions are reported through GeneralError.
        Try
            gActiveCAD.SetLayer(-1, LFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)
            GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                            FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
                            BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12 'Waistband, CasingE, CasingI, CasingITape
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            ' The side seam from waist to hip is straight regardless of WaistFit.
            AddLineBP(FSideWaist, FSideHip)

            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            If udtStyle.PantsHemline = 5 Then 'Curved Hem
                Select Case udtStyle.PantLegStyle
                    Case 2 'Jean
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4 'Straight, Slim Leg
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            ' Seams and the label are added before any move, for every garment type.
            If udtSetting.SeamAll > 0 Then AddSeams(LFrontLayer, colLFront, True)

            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, LFrontLayer)

            ' Garment type 5 picks the Y offset by ULength, as the knit slacks do, then separates
            ' the piece and moves it to UFrontLayer for every ULength.
            If giGarmentType = 5 Then
                Select Case udtStyle.ULength
                    Case 1, 3 'Tunic Length, Hip Length
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2 'Fingertip Length
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = -CfWaistPt.Y
                End Select

                SeparatePieces(LFrontLayer, dpP0)

                ChangeJumpsuitLayers(LFrontLayer, UFrontLayer)
                gdSloperYOffset = CfWaistPt.Y
            End If
        Catch ex As Exception
            Dim strProcName As String

            strProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub PeggedSlacksBack()
        ' Pegged slacks back: the back counterpart of the pegged front, with a straight side line
        ' and no seated-figure dart. There is no Try block, so exceptions reach the caller.
        gActiveCAD.SetLayer(-1, LBackLayer)
        gActiveCAD.SetColor(-1, colLBack)
        GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip,
                              BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                              FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        SlackBackPantLength(Ss, Inseam)

        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12 'Waistband, CasingE, CasingI, CasingITape
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        AddLineBP(BSideWaist, BSideHip)

        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        ' Uses the same knee test as the other back routines before drawing the back knee line.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        If udtStyle.PantsHemline = 5 Then 'Curved Hem
            Select Case udtStyle.PantLegStyle
                Case 2 'Jean
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y

                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4 'Straight, Slim Leg
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(LBackLayer, colLBack, True)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, LBackLayer)

        ' Garment type 5 uses gdBackXOffset with the ULength-based Y offset. Other types separate
        ' by FSideHip.X with no vertical shift.
        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case 1, 3 'Tunic Length, Hip Length
                    dpP0.Y = -(CfWaistPt.Y + 3)
                Case 2 'Fingertip Length
                    dpP0.Y = -(CfWaistPt.Y + 7)
                Case Else
                    dpP0.Y = -CfWaistPt.Y
            End Select
            dpP0.X = gdBackXOffset
        Else
            dpP0.X = FSideHip.X
            dpP0.Y = 0
        End If

        SeparatePieces(LBackLayer, dpP0)

        ' Only the ULength values outside 1, 2 and 3, the same group as the Case Else above, move
        ' to UBackLayer.
        If giGarmentType = 5 AndAlso udtStyle.ULength <> 1 AndAlso udtStyle.ULength <> 2 AndAlso udtStyle.ULength <> 3 Then
            ChangeJumpsuitLayers(LBackLayer, UBackLayer)
        End If

        ' gdSloperXOffset is set from gdBackXOffset for every garment type here, unlike
        ' KnitSlacksBack.
        gdSloperXOffset = gdBackXOffset
    End Sub

    Friend Sub StretchYokePantFront()
        ' Front piece for a stretch yoke pant. The waist is levelled to the center-front height
        ' and stored as gdFYokeLength instead of a waist length. No waist style, WaistFit or
        ' garment type 5 handling applies. Exceptions are reported through GeneralError.
        Try
            gActiveCAD.SetLayer(-1, LFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)

            GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                            FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
                            BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            FSideWaist.Y = CfWaistPt.Y
            AddLineBP(CfWaistPt, FSideWaist)
            gdFYokeLength = LINELENGTH(CfWaistPt, FSideWaist)
            AddLineBP(FSideWaist, FSideHip)

            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            If udtStyle.PantsHemline = 5 Then 'Curved Hem
                Select Case udtStyle.PantLegStyle
                    Case 2 'Jean
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4 'Straight, Slim Leg
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        ' The cuff's knee-level Y here uses the levelled side waist set above.
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            ' A seated figure adds only the crotch tuck here; there is no front hip dart in this
            ' style.
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)

            If udtSetting.SeamAll > 0 Then AddSeams(LFrontLayer, colLFront, True)

            ' The label sits a fixed 4 below the waist instead of below the dart depth.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, LFrontLayer)
        Catch ex As Exception
            Dim strProcName As String

            strProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub StretchYokePantBack()
        ' Back piece for the stretch yoke pant, levelled to the center-back height like the front.
        ' There is no Try block, so exceptions reach the caller.
        gActiveCAD.SetLayer(-1, LBackLayer)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip,
                              BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                              FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        SlackBackPantLength(Ss, Inseam)

        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' Forcing BSideWaist to the center-back height makes the yoke seam horizontal, and its
        ' length is stored in gdBYokeLength.
        BSideWaist.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, BSideWaist)
        gdBYokeLength = LINELENGTH(CbWaistPt, BSideWaist)
        AddLineBP(BSideWaist, BSideHip)

        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        If udtStyle.PantsHemline = 5 Then 'Curved Hem
            Select Case udtStyle.PantLegStyle
                Case 2 'Jean
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y

                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4 'Straight, Slim Leg
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(LBackLayer, colLBack, True)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, LBackLayer)

        ' When LDarts is 2, the piece is separated by -(6 + PleatWidth) in X, so a PleatWidth of 1
        ' gives -7. Otherwise it uses FSideHip.X.
        If udtStyle.LDarts = 2 Then
            dpP0.X = -(6 + udtSetting.PleatWidth)
            dpP0.Y = 0
        Else
            dpP0.X = FSideHip.X
            dpP0.Y = 0
        End If

        SeparatePieces(LBackLayer, dpP0)
    End Sub

    Friend Sub KnitBoyfriendSlacksFront()
        ' Boyfriend slacks front. The hem points come from BoyfriendFrontPantLength, and the
        ' grainline is centered on the hem width. The side line from waist to hip is straight,
        ' with no extension below the hip. Exceptions are reported through GeneralError.
        Try
            gActiveCAD.SetLayer(-1, LFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)

            GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                            FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
                            BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

            ' The boyfriend length routine also takes the side hip, hem width, crotch extension
            ' and crotch point, so Ss and Inseam depend on those values as well.
            BoyfriendFrontPantLength(Ss, Inseam, FSideHip, FHem, FCrotchExt, FCrotchPt)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            Select Case udtStyle.LWaist
                Case 2, 3, 5, 12 'Waistband, CasingE, CasingI, CasingITape
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                    ' Uses the same two-arc seated-figure waist as the knit slacks front, meeting
                    ' at the waist midpoint with gdFWaistLength as the sum of both arcs.
                    If udtMeas.SeatedFigure And udtSetting.CfDrop > 0 Then
                        LocateMid(CfWaistPt, FSideWaist, dpP0)
                        dpP1.X = FSideWaist.X + 0.25
                        dpP1.Y = FSideWaist.Y
                        AddArcBP(FSideWaist, dpP1, dpP0)
                        gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)

                        dpP1.X = CfWaistPt.X - 0.25
                        dpP1.Y = CfWaistPt.Y
                        AddArcBP(CfWaistPt, dpP1, dpP0)

                        gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                    Else
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
            End Select

            AddLineBP(FSideWaist, FSideHip)

            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)

            FilledRectangleMarking(FSideHip)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' The grainline sits half the hem width from the side hip, so a side hip X of 10 and
            ' FHem 9 give 14.5.
            dpP0.X = FSideHip.X + FHem / 2
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FHem / 2
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)

            ' The boyfriend leg seams receive no knee Y, unlike the other fronts.
            DrawBoyfriendPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt,
                                         FHem, Ss, Inseam)

            ' A curved hem always uses the straight-leg rolled cuff, whatever the leg style, with
            ' its knee-level point on the side hip's X.
            If udtStyle.PantsHemline = 5 Then
                dpP0.X = FSideHip.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FHem
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                StraightLegRolledCuff(dpP0, Ss, Inseam)
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(LFrontLayer, colLFront, True)

            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, LFrontLayer)

        Catch ex As Exception
            Dim strProcName As String

            strProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub KnitBoyfriendSlacksBack()
        ' Boyfriend slacks back, mirrored from the boyfriend front, with its hem points from
        ' BoyfriendBackPantLength. There is no Try block, so exceptions reach the caller.
        gActiveCAD.SetLayer(-1, LBackLayer)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                        FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
                        BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        BoyfriendBackPantLength(Ss, Inseam, BSideHip, BHem, BSideWaist)

        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12 'Waistband, CasingE, CasingI, CasingITape
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 1, 9, 13 'Elastic 1/4, Elastic 1/2, Baby Eyelet
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        AddLineBP(BSideWaist, BSideHip)

        FilledRectangleMarking(BSideHip)

        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)

        FilledRectangleMarking(BSideHip)

        ' The grainline sits half the hem width toward negative X, so a side hip at -10 with BHem
        ' 9 gives -14.5.
        dpP0.X = BSideHip.X - BHem / 2
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BHem / 2
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        DrawBoyfriendPantsBackSSInseam(BSideHip, BSideWaist, BCrotchPt, BHem, Ss, Inseam)

        ' A curved hem uses the straight-leg rolled cuff. The separate test below draws the
        ' ordinary back hem for every other PantsHemline, so exactly one of the two runs.
        If udtStyle.PantsHemline = 5 Then 'Curved Hem
            dpP0.X = BSideHip.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BHem
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            StraightLegRolledCuff(dpP0, Ss, Inseam)
        End If

        If udtStyle.PantsHemline <> 5 Then DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)

        If udtSetting.SeamAll > 0 Then AddSeams(LBackLayer, colLBack, True)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, LBackLayer)

        ' Separated by FSideHip.X, the same as the plain knit slacks back outside garment type 5.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(LBackLayer, dpP0)
    End Sub
End Module
