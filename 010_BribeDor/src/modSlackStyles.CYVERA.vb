' Slack pieces 010's DrawPants calls that 005's modSlackStyles (linked) lacks, taken from 013's and 004's modSlackStyles
' with their calls fitted to the argument lists of the 005/010 pant routines (so not verbatim copies).
Partial Module modSlackStyles
    Private FExtension As Double
    Private BExtension As Double
    Private dFSideseamLength As Double
    Private BInseamAtKnee As modStructures.Point2d
    Private BSs As modStructures.Point2d
    Private BInseam As modStructures.Point2d
    Private BikeFCrotchPt As modStructures.Point2d
    Private BikeFInseam As modStructures.Point2d
    ' (taken from 013, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' This draws the front slack piece on layer 108 and records gdFWaistLength, gdFKneeWidth and
    ''' gdFCrotchLength. Any exception is passed to GeneralError rather than raised to the caller.
    ''' </summary>
    Friend Sub SlacksFront()

        Try
            ' The layer and colour are set before any drawing. AddSeams and SeparatePieces are
            ' passed the same layer number 108, so the outline, seams and separation stay
            ' together.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Set some useful reference points
            Call modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' Ss and Inseam are passed on to GetFrontKneeLine and later read for the grainline,
            ' seams and hem, so this call has to come first.
            Call modPantLengths.SlackFrontPantLength(Ss, Inseam)
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' This is the middle point of the side arc, 0.25 higher in Y than the side hip. For
            ' example, a side hip at (10, -8) gives (10, -7.75).
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            'Draw front waist
            Select Case udtStyle.LWaist
                Case 3, 12                                      'Two inch Casing
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 8                                          'Elastic Waist
                    Call modCalcPantDarts.DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    ' The dart count is read only when the waist style is not a casing (3, 12) or
                    ' elastic (8). A count outside 0 to 3 draws no front waist line here.
                    Select Case udtStyle.NumFWaistDarts
                        Case 0
                            'Straight waist line (no dart)
                            If udtMeas.SeatedFigure = True And udtSetting.CfDrop > 0 Then
                                ' For a seated figure with a CF drop, the waist is two arcs
                                ' meeting at the waist midpoint dpP0. Each arc is bowed by a point
                                ' 0.25 in X in from its end. The recorded waist length is the sum
                                ' of both arc lengths.
                                Call LocateMid(CfWaistPt, FSideWaist, dpP0)
                                dpP1.X = FSideWaist.X + 0.25
                                dpP1.Y = FSideWaist.Y
                                Call AddArcBP(FSideWaist, dpP1, dpP0)
                                ' This assigns rather than adds, so it must come before the centre
                                ' front arc is added to it below.
                                gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)

                                dpP1.X = CfWaistPt.X - 0.25
                                dpP1.Y = CfWaistPt.Y
                                Call AddArcBP(CfWaistPt, dpP1, dpP0)
                                gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                            Else
                                Call AddLineBP(CfWaistPt, FSideWaist)
                                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                            End If

                            ' For waist style 11 the facing's lower corners lie WaistbandWidth
                            ' down from the waist. LeftBot sits along the side arc and RightBot
                            ' along the centre front line towards FMidHip.
                            If udtStyle.LWaist = 11 Then
                                '4 in faced waist
                                dpP1.X = FSideHip.X
                                dpP1.Y = FSideHip.Y + 0.25
                                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                                Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
                                Call modPantLengths.DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
                            End If
                        Case 1
                            'One pleat or dart
                            Call modCalcPantDarts.DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                        Case 2
                            'Two pleats or darts
                            Call modCalcPantDarts.DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                        Case 3
                            'Three pleats or darts
                            Call modCalcPantDarts.DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
            End Select

            ' Contour fit gives a straight side edge from waist to hip. Any other fit gives an arc
            ' through FMidSideHip. Closure 21 draws this edge through DrawMarkings, and the same
            ' closure code adds the side button closure further down.
            Select Case udtStyle.WaistFit
                Case 2                                      'Contour
                    Select Case udtStyle.LClosure
                        Case 21
                            Call modMarkings.DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            Call AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else
                    Call AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select

            ' The hip line marking runs from the centre hip X at the side hip Y. The third
            ' argument is 2 less in X here and 2 more on the back piece, mirroring the two pieces.
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            gsPieceName = "Hip Line"
            Call modMarkings.DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)

            'Draw front crotch line
            dpP0.X = FSideHip.X
            dpP0.Y = FCrotchPt.Y
            gsPieceName = "Crotch Line"

            'Draw Front Side Button Closure
            If udtStyle.LClosure = 21 Then
                Call modWaistCasings.FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            'Place arrow marking on side hip
            Call FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            Call AddLineBP(FSideHip, dpP1)

            'Draw front knee line
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw front grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            ' The grainline runs from hip level to 2 beyond Ss.Y. For example, an Ss.Y of -30 ends
            ' it at -28.
            dpP1.Y = Ss.Y + 2

            Call DrawGrainline(dpP0, dpP1)

            'draw front crotch curve
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' LegLength is a module field reused by every routine, so it must be read before the
            ' next piece overwrites it.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            'draw front crotchline
            Select Case udtStyle.LClosure
                Case 9      'Zipper fly
                    Call modMarkings.DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    Call AddLineBP(CfWaistPt, FMidHip)
            End Select
            ' The recorded crotch length is the straight centre front segment plus the curve. For
            ' example, 9 + 4.5 gives 13.5.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'draw front inseam and sideseam
            Call modPantLengths.DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' A rolled cuff is drawn only for leg styles 1, 2 and 4. Any other leg style with
            ' hemline 5 gets no hem from this block.
            Select Case udtStyle.PantsHemline
                Case 5                                          'Rolled cuff
                    Select Case udtStyle.PantLegStyle
                        Case 2          'Tapered leg
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            dpP1.X = FCrotchExt - 0.75
                            dpP1.Y = FCrotchPt.Y - FCrotchExt
                            Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                        Case 1, 4
                            ' The knee-level Y is the waist Y minus KneeDepth plus SsDrop. For
                            ' example, 0 - 24 + 0.5 gives -23.5.
                            dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            Call StraightLegRolledCuff(dpP0, Ss, Inseam)
                    End Select
                Case Else
                    Call modPantLengths.DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End Select

            If udtMeas.SeatedFigure = True Then Call modSlackStyles.DrawPantsCrotchTuck(FMidHip, FSideHip)

            If udtMeas.SeatedFigure = True Then
                Call DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            'Draw zipper fly
            If udtStyle.LClosure = 9 Then
                Call CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            ' Seams are added only when SeamAll is positive, and only after every outline entity
            ' on this layer is drawn. The label and separation follow.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' The label sits halfway across the side hip X, at 1 + LFDartLength below the centre
            ' front waist in Y. For example, CfWaistPt.Y 0 with LFDartLength 4 gives Y -5.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (1 + udtSetting.LFDartLength)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            ' Only garment type 5 separates the front piece. For any other type it stays where it
            ' was drawn.
            Select Case giGarmentType
                Case 5
                    Select Case udtStyle.ULength
                        Case 1          'Shorts
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2          'Dress Short
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 7)
                    End Select
                    Call modMarkings.SeparatePieces(108, dpP0)
                    ' The Y offset is recorded only for garment type 5, after the front has been
                    ' separated.
                    gdSloperYOffset = CfWaistPt.Y
            End Select

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(sProcName, Ex)
        End Try

    End Sub

    ' (taken from 013, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' This draws the back piece on layer 112 and records gdBKneeWidth and gdBCrotchLength. Unlike
    ''' the front, it has no Try block, so an exception reaches the caller.
    ''' </summary>
    Friend Sub SlacksBack()

        'Set some useful reference points
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Call modPantLengths.SlackBackPantLength(Ss, Inseam)
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        'Draw back waist
        Select Case udtStyle.LWaist
            Case 3, 12                                      'Two inch casing
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 8                                          'Elastic Waist
                ' The wild cut elastic back also needs the centre back waist point. The plain
                ' elastic back takes only the side waist.
                If udtStyle.WildCut = True Then
                    Call modCalcPantDarts.DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
                Else
                    Call modCalcPantDarts.DrawElasticPantBackDarts(BSideWaist)
                End If
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        'Draw one pleat or dart
                        If udtStyle.WildCut = True Then
                            Call modCalcPantDarts.DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        Else
                            Call modCalcPantDarts.DrawOneBackPantDart()
                        End If
                    Case 2
                        'Draw two pleats or darts
                        If udtStyle.WildCut = True Then
                            Call modCalcPantDarts.DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            Call modCalcPantDarts.DrawTwoBackPantDarts()
                        End If
                    Case 3
                        'Draw three pleats or darts
                        If udtStyle.WildCut = True Then
                            Call modCalcPantDarts.DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            Call modCalcPantDarts.DrawThreeBackPantDarts(BSideWaist)
                        End If
                End Select
        End Select

        ' A wild cut always gets a straight side edge from waist to hip, whatever WaistFit is.
        ' Without a wild cut, only contour fit or LWaist 3 gives a straight edge. Note that LWaist
        ' 12 still gets the arc.
        If udtStyle.WildCut = True Then
            'Draw back waist line
            Select Case udtStyle.LClosure
                Case 21
                    Call modMarkings.DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    Call AddLineBP(BSideWaist, BSideHip)

            End Select
        Else
            Select Case udtStyle.WaistFit
                Case 2                                      'Contour
                    Select Case udtStyle.LClosure
                        Case 21
                            Call modMarkings.DrawMarkings(BSideWaist, BSideHip)
                        Case Else
                            Call AddLineBP(BSideWaist, BSideHip)

                    End Select
                Case Else
                    If udtStyle.LWaist = 3 Then
                        Call AddLineBP(BSideWaist, BSideHip)
                    Else
                        Call AddArcBP(BSideWaist, BMidSideHip, BSideHip)
                    End If
            End Select
        End If

        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        gsPieceName = "Hip Line"
        Call modMarkings.DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2)

        'Draw back crotch line
        dpP0.X = BSideHip.X
        dpP0.Y = BCrotchPt.Y
        gsPieceName = "Crotch Line"

        'Place arrow marking on side hip
        Call FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        Call AddLineBP(BSideHip, dpP1)

        'Draw back grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        'Draw back knee line
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'draw back crotch curve
        Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        'draw back crotchline
        Call AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        'Draw Back Side Button Closure
        If udtStyle.LClosure = 21 Then
            Call modWaistCasings.BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        'draw back hip line (due to sit crotch depth)
        If udtMeas.SeatedFigure = True Then
            Call DrawBackHipDart(BSideWaist, BSideHip)
        End If

        'draw back inseam and sideseam
        Call modPantLengths.DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        Select Case udtStyle.PantsHemline
            Case 5        'Rolled Cuff
                Select Case udtStyle.PantLegStyle
                    Case 2          'Tapered leg

                        dpP0.X = BSideHip.X
                        ' The back tapered cuff starts from HipDepth + 1 below the side waist, not
                        ' from the side hip as on the front.
                        dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                        dpP1.X = BCrotchPt.X
                        dpP1.Y = BCrotchPt.Y
                        Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        Call StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Case Else
                Call modPantLengths.DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        ' The back label X is -(gdBodyWidth - 2). For example, a body width of 20 gives -18, and
        ' the label sits 4 below the centre back waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        ' The back piece is always separated, but the front only for garment type 5. Here other
        ' types offset by -(6 + PleatWidth) when LDarts is 2, for example a PleatWidth of 1.5
        ' gives -7.5. Otherwise they use FSideHip.X, which the GetPantDimensions call at the top
        ' of this routine refilled.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                    Case 1          'Shorts
                        ' The back uses gdSloperXOffset for X, whereas the front is separated at X
                        ' 0.
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2          'Dress Short
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(CfWaistPt.Y + 7)
                End Select
            Case Else
                If udtStyle.LDarts = 2 Then
                    dpP0.X = -(6 + udtSetting.PleatWidth)
                    dpP0.Y = 0
                Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = 0
                End If
        End Select

        Call modMarkings.SeparatePieces(112, dpP0)

    End Sub

    ' (taken from 004, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' Draws the front crotch pad on layer 109 and then calls BikeShortsBack and
    ''' BikeShortsLiningFront. It must run first because both align to BikeFCrotchPt and
    ''' BikeFInseam, which are set only here and in BikeShortsLiningFront.
    ''' </summary>
    Friend Sub BikeShortsFront()
        'Front crotch arc at the waistline is from the waistline to the hip and back down to waist at CF


        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 109)           '109 = Front Slack Lining Layer
        gActiveCAD.SetColor(-1, colLSFront)      '-- color cyan

        ' The front crotch point comes back in BikeFCrotchPt rather than FCrotchPt, so the back
        ' routine can still align to it after its own GetPantDimensions call.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, BikeFCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackFrontPantLength(Ss, BikeFInseam)
        ' Knee inseam point: grain plus half the hem plus KneeCir, at knee depth less SsDrop.
        InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
        InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        '09/17/24  Need to offset the cutting line when a pant leg style option is chosen
        'Check to see if any pants length is going on and if so, offset
        Select Case udtStyle.PantLenOption
            ' With PantLenOption 1 or 2 the pad arc is located from the actual inseam end.
            ' Otherwise it is located from the knee inseam point.
            Case 1, 2
                dpP0.X = BikeFInseam.X
                ' A point 0.25 above the chosen end gives LocatePtArc a third point to bend
                ' through.
                dpP0.Y = BikeFInseam.Y + 0.25
                ' BikeFInseam is overwritten with the point 3 along that arc, so the pad ends
                ' there and not at the leg hem.
                LocatePtArc(BikeFCrotchPt, dpP0, BikeFInseam, 3, BikeFInseam)
            Case Else
                dpP0.X = InseamAtKnee.X
                dpP0.Y = InseamAtKnee.Y + 0.25
                LocatePtArc(BikeFCrotchPt, dpP0, InseamAtKnee, 3, BikeFInseam)
        End Select

        AddArcBP(FMidHip, FMidCrotch, BikeFCrotchPt)
        ' The pad outline curves from FMidHip out to 5 toward CF of the crotch point, ending 1
        ' above it. The lining arc below closes on that same end point.
        dpP0.X = BikeFCrotchPt.X - 5
        dpP0.Y = BikeFCrotchPt.Y + 2
        dpP1.X = BikeFCrotchPt.X - 5
        dpP1.Y = BikeFCrotchPt.Y + 1
        AddArcBP(FMidHip, dpP0, dpP1)

        'Lining for bike shorts FCrotchPt, 1/2"
        Locate(BikeFInseam, BikeFCrotchPt, -1, BikeFInseam)
        ' The lining edge runs from the relocated inseam point, bulging 1 across and 0.5 up, to
        ' the pad's end point 5 in from the crotch.
        dpP0.X = BikeFInseam.X - 1
        dpP0.Y = BikeFInseam.Y + 0.5
        dpP1.X = BikeFCrotchPt.X - 5
        dpP1.Y = BikeFCrotchPt.Y + 1
        AddArcBP(BikeFInseam, dpP0, dpP1)

        dpP0.X = BikeFCrotchPt.X - 4
        dpP0.Y = FMidHip.Y - 2
        gsPieceName = "Crotch Padding"
        DrawText(dpP0, 109)

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(109, colLSFront, True)
        End If

        Select Case giGarmentType
            Case 11
                dpP0.X = 10
                dpP0.Y = -25
            Case Else
                dpP0.X = 10
                dpP0.Y = 0
        End Select

        'Now do the back and the back crotch lining
        BikeShortsBack()

        'Now do the crotch lining
        BikeShortsLiningFront()

    End Sub

    ' (taken from 004, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' Draws the back crotch pad on layer 113 and joins it to the front pad on 109. BikeShortsFront
    ''' must have set BikeFCrotchPt and BikeFInseam first.
    ''' </summary>
    Friend Sub BikeShortsBack()
        'Back crotch arc at the waistline is from the CB to the hip and back up to the waistline


        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 113)           '113 = Back Slack Lining Layer
        gActiveCAD.SetColor(-1, colLSBack)      '-- color meduim gray

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(BSs, BInseam)

        ' Back knee inseam point mirrors the front: grain less half the hem less KneeCir.
        BInseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
        BInseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        '09/17/24  Need to offset the cutting line when a pant leg style option is chosen
        'Check to see if any pants length is going on and if so, offset
        Select Case udtStyle.PantLenOption
            Case 1, 2
                dpP0.X = BInseam.X
                dpP0.Y = BInseam.Y + 0.25
                LocatePtArc(BCrotchPt, dpP0, BInseam, 3, BInseam)
            Case Else
                dpP0.X = BInseamAtKnee.X
                dpP0.Y = BInseamAtKnee.Y + 0.25
                LocatePtArc(BCrotchPt, dpP0, BInseamAtKnee, 3, BInseam)
        End Select

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        ' The back outline bends 5 toward +X, the mirror of the front pad's -5.
        dpP0.X = BCrotchPt.X + 5
        dpP0.Y = BCrotchPt.Y + 2
        dpP1.X = BCrotchPt.X + 5
        dpP1.Y = BCrotchPt.Y + 1
        AddArcBP(BMidHip, dpP0, dpP1)

        'Lining for bike shorts  FCrotchPt, +1/2"
        Locate(BInseam, BCrotchPt, -1, BInseam)
        dpP0.X = BInseam.X + 1
        dpP0.Y = BInseam.Y + 0.5
        dpP1.X = BCrotchPt.X + 5
        dpP1.Y = BCrotchPt.Y + 1
        AddArcBP(BInseam, dpP0, dpP1)

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If

        'Now align this with the Front Crotch using the CF/CB corners
        AlignPieces(113, BCrotchPt, BInseam, BikeFCrotchPt, BikeFInseam)
        ' AlignPieces puts the back crotch and inseam points onto the front ones before the back
        ' moves to layer 109. Seams were already added to each half separately.
        ChangeSelectedLayer(113, 109, colLSFront)

        Select Case giGarmentType
            Case 11
                dpP0.X = 10
                dpP0.Y = -25
            Case Else
                dpP0.X = 10
                dpP0.Y = 0
        End Select

        ' The joined pad is moved to 10 across, and 25 down for jumpsuits.
        SeparatePieces(109, dpP0)

    End Sub

    ' (taken from 004, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' Draws the front crotch pad lining on layer 110 with the same outline as the pad, then
    ''' enlarges it. It calls BikeShortsLiningBack, which aligns to the BikeF points set here.
    ''' </summary>
    Friend Sub BikeShortsLiningFront()
        'Bike Short Lining for crotch only

        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 110)           '110 = Front Slack SS layer
        gActiveCAD.SetColor(-1, colLSSFront)      '100 = color iris

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, BikeFCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackFrontPantLength(Ss, BikeFInseam)
        InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
        InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        '09/17/24  Need to offset the cutting line when a pant leg style option is chosen
        'Check to see if any pants length is going on and if so, offset
        Select Case udtStyle.PantLenOption
            Case 1, 2
                dpP0.X = BikeFInseam.X
                dpP0.Y = BikeFInseam.Y + 0.25
                LocatePtArc(BikeFCrotchPt, dpP0, BikeFInseam, 3, BikeFInseam)
            Case Else
                dpP0.X = InseamAtKnee.X
                dpP0.Y = InseamAtKnee.Y + 0.25
                LocatePtArc(BikeFCrotchPt, dpP0, InseamAtKnee, 3, BikeFInseam)
        End Select
        AddArcBP(FMidHip, FMidCrotch, BikeFCrotchPt)
        dpP0.X = BikeFCrotchPt.X - 5
        dpP0.Y = BikeFCrotchPt.Y + 2
        dpP1.X = BikeFCrotchPt.X - 5
        dpP1.Y = BikeFCrotchPt.Y + 1
        AddArcBP(FMidHip, dpP0, dpP1)

        'Lining for bike shorts FCrotchPt, 1/2" 
        Locate(BikeFInseam, BikeFCrotchPt, -1, BikeFInseam)
        dpP0.X = BikeFInseam.X - 1
        dpP0.Y = BikeFInseam.Y + 0.5
        dpP1.X = BikeFCrotchPt.X - 5
        dpP1.Y = BikeFCrotchPt.Y + 1
        AddArcBP(BikeFInseam, dpP0, dpP1)

        Dim dpScale As Point2d
        ' The lining is scaled 1.45 across and 1.35 down, so an outline 4 wide and 6 deep becomes
        ' 5.8 by 8.1. The origin is dpP0 as the last arc left it, 1 in and 0.5 above BikeFInseam.
        dpScale.X = 1.45
        dpScale.Y = 1.35
        ScaleSelectedPieces(110, dpP0, dpScale)

        dpP0.X = FCrotchPt.X - 4
        dpP0.Y = FMidHip.Y - 2
        gsPieceName = "Crotch Pad Lining"
        DrawText(dpP0, 110)

        ' Must follow the scaling, because the back lining aligns to this piece's crotch and
        ' inseam points.
        BikeShortsLiningBack()

    End Sub

    ' (taken from 004, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' Draws the back lining on layer 114, aligns it to the front lining and moves it onto layer
    ''' 110.
    ''' </summary>
    Friend Sub BikeShortsLiningBack()


        'Bike Short Lining
        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 114)           '114 = Back Slack SS layer
        gActiveCAD.SetColor(-1, colLSSBack)      '-- color slate

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(BSs, BInseam)
        BInseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
        BInseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        '09/17/24  Need to offset the cutting line when a pant leg style option is chosen
        'Check to see if any pants length is going on and if so, offset
        Select Case udtStyle.PantLenOption
            Case 1, 2
                dpP0.X = BInseam.X
                dpP0.Y = BInseam.Y + 0.25
                LocatePtArc(BCrotchPt, dpP0, BInseam, 3, BInseam)
            Case Else
                dpP0.X = BInseamAtKnee.X
                dpP0.Y = BInseamAtKnee.Y + 0.25
                LocatePtArc(BCrotchPt, dpP0, BInseamAtKnee, 3, BInseam)
        End Select

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        dpP0.X = BCrotchPt.X + 5
        dpP0.Y = BCrotchPt.Y + 2
        dpP1.X = BCrotchPt.X + 5
        dpP1.Y = BCrotchPt.Y + 1
        AddArcBP(BMidHip, dpP0, dpP1)

        'Lining for bike shorts  FCrotchPt, +1/2"
        Locate(BInseam, BCrotchPt, -1, BInseam)
        dpP0.X = BInseam.X + 1
        dpP0.Y = BInseam.Y + 0.5
        dpP1.X = BCrotchPt.X + 5
        dpP1.Y = BCrotchPt.Y + 1
        AddArcBP(BInseam, dpP0, dpP1)

        ' Same scale factors as the front lining, so the two halves meet at the aligned points.
        Dim dpScale As Point2d
        dpScale.X = 1.45
        dpScale.Y = 1.35
        ScaleSelectedPieces(114, dpP0, dpScale)              'Shortens bottom a little at the end

        'Line this piece up to the bottom of the back pad layer line that was scaled and adjusted
        AlignPieces(114, BCrotchPt, BInseam, BikeFCrotchPt, BikeFInseam)
        ' After alignment the back lining joins layer 110. Seams are then added once to the
        ' combined layer, not to each half as with the pad.
        ChangeSelectedLayer(114, 110, colLSSFront)

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(110, colLSSFront, True)
        End If

        Select Case giGarmentType
            Case 11
                dpP0.X = 10
                ' The lining goes 45 down for jumpsuits, further than the pad's 25, so the two
                ' pieces do not overlap.
                dpP0.Y = -45
            Case Else
                dpP0.X = 10
                dpP0.Y = 10
        End Select

        SeparatePieces(110, dpP0)

    End Sub

    ' (taken from 004, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' Drafts a front split at knee height. The upper piece is on layer 108 and the lower piece on
    ''' layer 109.
    ''' </summary>
    Friend Sub ChevronSlacksFront()


        Try
            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight Blue

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)


            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Extensions are fetched for any bodysuit here, not only garment type 11.
            If udtStyleText.UStyle = "Bodysuit" Then
                GetExtensions(FExtension, BExtension)
            End If

            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25
            ' SsAtKnee.Y is forced to knee depth for every leg style. The upper grainline stops 2
            ' above it, and the lower grain and label start 5 and 6 below it.
            SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            Select Case udtStyle.LWaist
                Case 1, 3 'Draw Front casing
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case 2, 4
                    'Variable, Fixed 1/2" elastic width 

                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select 'at the hip draw rectangle Up from sidehip
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Add Grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            ' The upper grainline ends just above the knee because the leg below belongs to the
            ' lower piece.
            dpP1.Y = SsAtKnee.Y + 2
            DrawGrainline(dpP0, dpP1)
            'Add the front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            If giGarmentType = 11 And udtStyleText.UStyle = "Bodysuit" Then
                'draw the closure
                Select Case udtStyle.UClosure
                    Case 1  'CF closure
                        DrawCF(CfWaistPt, FMidHip)
                        If udtStyle.ULength <> 0 Then
                            dpP0.X = fExtension
                            dpP0.Y = CfWaistPt.Y
                            AddLineBP(CfWaistPt, dpP0)
                        End If
                        dpP0.X = fExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = fExtension
                        dpP1.Y = FMidHip.Y
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = fExtension
                        dpP1.Y = FMidHip.Y
                        AddLineBP(FMidHip, dpP1)
                    Case Else  'Side Closure
                        AddLineBP(CfWaistPt, FMidHip)
                End Select
            Else
                AddLineBP(CfWaistPt, FMidHip)
            End If
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'Next draw the front waist line
            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip) 'Shortens the side seam by a measured amount to seat the figure in the pant to better fit the back of the waist
            End If

            'Add the ss and inseam
            DrawChevronPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            'Add Grainline
            dpP0.X = FSideHip.X + FGrain
            ' Second grainline, for the lower piece, from 5 below the knee to 2 above the hem.
            dpP0.Y = SsAtKnee.Y - 5
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)


            'Don't forget about the pant hemline!
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                Case Else 'Cuffs, No hemline
                    'No action
            End Select
            'If add seams then add them
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            ' Seams go on both the upper and lower layers.
            If udtSetting.SeamAll > 0 Then
                AddSeams(109, colLSFront, True)
            End If

            ' VB binds And tighter than Or. This test is true for garment type 6, or for a
            ' bodysuit whose ULength is not 0.
            If giGarmentType = 6 Or udtStyleText.UStyle = "Bodysuit" And (udtStyle.ULength <> 0) Then
                dpP0.X = FSideHip.X / 2
                dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
                gsPieceName = "Front"
                DrawStyleText(dpP0, 108)
            End If

            dpP0.X = FSideHip.X / 2
            dpP0.Y = SsAtKnee.Y - 6
            gsPieceName = "Lower Front"
            ' The lower piece is always labelled, even when the upper piece gets no label.
            DrawText(dpP0, 109)


            '-------------------------------------------------------------------------------------------------
            'Separate Pieces
            '-------------------------------------------------------------------------------------------------
            Select Case giGarmentType
                Case 11

                    Select Case udtStyle.ULength
                        Case 1, 2
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 4
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.Y = -CfWaistPt.Y
                    End Select


                    dpP0.X = 0
                    SeparatePieces(108, dpP0)
                    ChangeJumpsuitLayers(108, 100)
                    gdSloperYOffset = CfWaistPt.Y
                Case Else
                    dpP0.X = 0
                    dpP0.Y = 0
            End Select

            ' The lower piece is moved 6 further down than the upper. For a jumpsuit with ULength
            ' 4 and CfWaistPt.Y 40, the upper goes to -47 and the lower to -53.
            dpP0.Y = dpP0.Y - 6
            SeparatePieces(109, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ' (taken from 004, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' Back counterpart of ChevronSlacksFront. The upper piece is on layer 112 and the lower on
    ''' layer 113.
    ''' </summary>
    Friend Sub ChevronSlacksBack()

        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '101 = color Navy Blue
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)


        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25
        ' Same knee-height split as the front, for every leg style.
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        'Select Waist style 'Update the casing type
        Select Case udtStyle.LWaist
            Case 1, 3
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        'Add the sideseam line
        If udtStyle.WildCut = True Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If 'at the hip draw rectangle as up from side hip
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        'Add Grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = SsAtKnee.Y + 2
        DrawGrainline(dpP0, dpP1)
        'Add the crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)    'Fastest not tangent line all others are tangent lines
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'Back crotch length
        DrawChevronPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        'Add Grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = SsAtKnee.Y - 5
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'Don't forget about the pant hemline!
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
            Case Else 'Cuffs, No hemline
                'No action
        End Select
        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If

        ' Same And/Or precedence as the front. Garment type 6, or a bodysuit with a nonzero
        ' ULength.
        If giGarmentType = 6 Or udtStyleText.UStyle = "Bodysuit" And (udtStyle.ULength <> 0) Then
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CbWaistPt.Y - 4
            gsPieceName = "Back"
            DrawText(dpP0, 112)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = SsAtKnee.Y - 6
        gsPieceName = "Lower Back"
        DrawText(dpP0, 113)


        '-------------------------------------------------------------------------------------------------
        'Separate Pieces
        '-------------------------------------------------------------------------------------------------

        Select Case giGarmentType
            Case 11
                Select Case udtStyle.ULength
                    Case 1, 2
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 4
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.Y = -CfWaistPt.Y
                End Select

                dpP0.X = gdBackXOffset
                SeparatePieces(112, dpP0)
                ' The lower back piece is placed 6 below the upper back, matching the front.
                dpP0.Y = dpP0.Y - 6
                SeparatePieces(113, dpP0)
                ChangeJumpsuitLayers(112, 104)              'Changes to Black if long or altering layers if short or med
                ' Both back layers are recoloured for jumpsuits, the lower one onto 105.
                ChangeJumpsuitLayers(113, 105)              'Changes to SS if Black                
            Case Else
                dpP0.X = FSideHip.X
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
                dpP0.Y = dpP0.Y - 6
                SeparatePieces(113, dpP0)
        End Select

    End Sub

    ' (taken from 004, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' Drafts the front for a style with a separate side panel, then lays out the panel with
    ''' SlacksSidePanel.
    ''' </summary>
    Friend Sub SidePanelSlacksFront()


        Try
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)

            'Adjust for having the grains at the front and back center, need it moved over to the front and back seamline
            FSideWaist.X = FSideWaist.X + (udtSetting.PantPanelWidth / 2)
            FSideHip.X = FSideHip.X + (udtSetting.PantPanelWidth / 2)
            Ss.X = Ss.X + (udtSetting.PantPanelWidth / 2)
            ' The side points move by half the panel width and FGrain shrinks by the same amount,
            ' so the grain X stays put. FSideHip.X -10 with FGrain 5 and a panel width of 2
            ' becomes -9 and 4, and the grain stays at -5.
            FGrain = FGrain - (udtSetting.PantPanelWidth / 2)

            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25
            'Note we are using the side hem to determine where the kneeline breaks towards the grain
            SsAtKnee.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir + (udtSetting.PantPanelWidth / 2)
            SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            ' The knee side point above also adds half the panel width on top of the shifted side
            ' hip.
            InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
            InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight Blue

            Select Case udtStyle.LWaist
                Case 1, 3 'Draw Front casing
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case 2, 4
                    'Variable, Fixed 1/2" elastic width 

                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                    ' The side seam length starts with the waist-to-hip part, straight or arced to
                    ' match what was drawn.
                    dFSideseamLength = LINELENGTH(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
                    dFSideseamLength = LENGTHOFARC(FSideWaist, FMidSideHip, FSideHip)
            End Select 'at the hip draw rectangle Up from sidehip
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Add the kneeline
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'Add Grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            'Add the front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)    'Fastest and not tangent line
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'add the ss and inseam
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            'Add hem to side seam not for sleeping style
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            ' dpP1 is rebuilt because the grainline step reused it. The hip drop line is then
            ' added to the side seam length.
            dFSideseamLength = dFSideseamLength + LINELENGTH(FSideHip, dpP1)
            ' Leg styles 2 and 4 run straight from the hip drop to the hem. Styles 1, 3 and 5 pass
            ' through the knee point. For example, 8 + 1.5 + 30 gives a length of 39.5.
            Select Case udtStyle.PantLegStyle
                Case 2, 4
                    dFSideseamLength = dFSideseamLength + LINELENGTH(dpP1, Ss)
                Case 1, 3, 5
                    dFSideseamLength = dFSideseamLength + LINELENGTH(dpP1, SsAtKnee)
                    dFSideseamLength = dFSideseamLength + LINELENGTH(Ss, SsAtKnee)
            End Select
            If udtStyle.HemlineTreatment = 5 Then   'Has cuff hemline treatment, so draw the cuff
                Select Case udtStyle.PantLegStyle
                    Case 2 'Tapered style
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        'Straight style or modified Super Skinny style
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                'Don't forget about the pant hemline!
                Select Case udtStyle.PantLegStyle
                    Case 1, 2, 5
                        If giGarmentType <> 1 Then
                            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                        End If
                    Case Else 'Cuffs, No hemline
                        'No action
                End Select
            End If

            'If add seams then add them
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' The front label is drawn for every garment type here, not only types 1 and 6.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)


            '-------------------------------------------------------------------------------------------------
            'Separate Pieces
            '-------------------------------------------------------------------------------------------------
            Select Case giGarmentType
                Case 11

                    Select Case udtStyle.ULength
                        Case 1, 2
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 4
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 7)
                    End Select

                    SeparatePieces(108, dpP0)
                    gdSloperYOffset = CfWaistPt.Y
            End Select

            ' Must come after the side seam length is summed. FSideHip is passed already shifted
            ' by half the panel width.
            SlacksSidePanel(FSideHip)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ' (taken from 004, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' Back piece for the side panel style. Its sides move toward -X by half the panel width.
    ''' </summary>
    Friend Sub SidePanelSlacksBack()

        'Get Dimensions and vars we need from Front Draw
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        'Adjust for having the grains at the front and back center vs the front and back seamline
        BSideWaist.X = BSideWaist.X - (udtSetting.PantPanelWidth / 2)
        BSideHip.X = BSideHip.X - (udtSetting.PantPanelWidth / 2)
        Ss.X = Ss.X - (udtSetting.PantPanelWidth / 2)
        ' As on the front, BGrain shrinks by the same half width, so BSideHip.X - BGrain is
        ' unchanged.
        BGrain = BGrain - (udtSetting.PantPanelWidth / 2)

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25
        InseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        ' The knee side point also gives up half the panel width, so the back knee narrows toward
        ' the panel.
        SsAtKnee.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir - (udtSetting.PantPanelWidth / 2)
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop


        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '101 = color Navy Blue


        'Select Waist style 'Update the casing type
        Select Case udtStyle.LWaist
            Case 1, 3
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        'Add the sideseam line
        If udtStyle.WildCut = True Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If 'at the hip draw rectangle above sidehip
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        'Add Grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)
        'Add the kneeline
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        'Add the crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)    'Fastest and not tangent line
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'Back crotch length
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If udtStyle.HemlineTreatment = 5 Then   'Has cuff hemline treatment, so draw the cuff
            Select Case udtStyle.PantLegStyle
                Case 2 'Tapered style
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    'Straight style or modified Super Skinny style
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select 'No Hemline
        End If

        If udtStyle.HemlineTreatment <> 5 Then
            'Don't forget about the back hemline!
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    If giGarmentType <> 1 Then
                        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
                    End If
                Case Else 'Cuffs, No hemline
                    'No action
            End Select
        End If

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        ' The back label is always drawn for this style.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        '-------------------------------------------------------------------------------------------------
        'Separate Pieces
        '-------------------------------------------------------------------------------------------------

        Select Case giGarmentType
            Case 11
                Select Case udtStyle.ULength
                    Case 1, 2
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 4
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CfWaistPt.Y + 7)
                End Select
            Case Else
                dpP0.X = FSideHip.X
                dpP0.Y = 0
        End Select
        SeparatePieces(112, dpP0)

    End Sub

    ' (taken from 004, which 010's version lacks) modSlackStyles.vb
    ''' <summary>
    ''' Lays the side panel flat as a rectangle PantPanelWidth wide, to the -X side of the given
    ''' FSideHip. Its hem is at Y 0 and its waist at Y = dFSideseamLength.
    ''' </summary>
    Friend Sub SlacksSidePanel(FSideHip As Point2d)
        'Lay out the slacks side panel
        'Set up variables
        Dim SSPRightHem As Point2d

        ' With FSideHip.X -9, a panel width of 3 and a side seam of 39.5, the corners are at X -12
        ' and -9 and at Y 0 and 39.5.
        SSPRightHem.X = FSideHip.X
        SSPRightHem.Y = 0
        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = dFSideseamLength

        'Setup the side panel waist as a Variable, Fixed, or contour 1/2" elastic casing width


        'Setup the layers, colors, linestyles and set the draw method needed
        gActiveCAD.SetLayer(-1, 113)           '113 = Back Slacks SS layer
        gActiveCAD.SetColor(-1, colLSBack)

        ' The panel's waist follows the same LWaist choice as the pants: a casing for 1 and 3, or
        ' a plain line for 2 and 4.
        Select Case udtStyle.LWaist
            Case 1, 3
                If giGarmentType = 11 Then
                    If udtStyle.ULength = 2 Then
                        EmpireSidePanel(dpP0, dpP0, dpP1)
                    Else
                        DrawPantsBackCasing(dpP1, dpP0, SSPRightHem)
                    End If
                Else
                    DrawPantsBackCasing(dpP1, dpP0, SSPRightHem)
                End If

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(dpP1, dpP0)
        End Select


        'Add the sideseam line
        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X
        dpP1.Y = SSPRightHem.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = SSPRightHem.Y
        AddLineBP(dpP0, dpP1)

        'Add the hemline
        dpP0.X = FSideHip.X
        dpP0.Y = SSPRightHem.Y
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = SSPRightHem.Y
        ' Any nonzero HemlineTreatment gives a plain cut edge. Only 0 draws a hemline with its
        ' seam box below.
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(dpP0, dpP1)
        Else
            DrawHemline(dpP0, dpP1)
        End If

        ' - If add seams, then add them
        If udtSetting.SeamAll > 0 And udtStyle.HemlineTreatment = 0 Then
            ' The hem box reaches SeamAll past each side and HemWidth below the hem. With SeamAll
            ' 0.5 and HemWidth 1.5 it is 4 wide and 1.5 deep for a panel 3 wide.
            dpP0.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
            dpP0.Y = SSPRightHem.Y
            dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
            dpP1.Y = SSPRightHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = FSideHip.X + udtSetting.SeamAll
            dpP0.Y = SSPRightHem.Y
            dpP1.X = FSideHip.X + udtSetting.SeamAll
            dpP1.Y = SSPRightHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = FSideHip.X + udtSetting.SeamAll
            dpP0.Y = SSPRightHem.Y - udtSetting.HemWidth
            dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
            dpP1.Y = SSPRightHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If

        dpP0.X = FSideHip.X - (udtSetting.PantPanelWidth - 1)
        ' The label uses FSideWaist.Y from the last GetPantDimensions, about 5 below the waist.
        dpP0.Y = FSideWaist.Y - 5
        gsPieceName = "Side Panel"
        DrawText(dpP0, 113)

        '-------------------------------------------------------------------------------------------------
        'Separate Pieces
        '-------------------------------------------------------------------------------------------------
        dpP0.X = -(udtSetting.PantPanelWidth)
        dpP0.Y = Ss.Y
        ' The panel is moved left by its own width and down to the hem level Ss.Y. Jumpsuits get a
        ' second move below.
        SeparatePieces(113, dpP0)

        Select Case giGarmentType
            Case 11
                Select Case udtStyle.ULength
                    Case 1, 2
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 4
                        dpP0.Y = -(CfWaistPt.Y + 7)
                End Select
                dpP0.X = 2
                SeparatePieces(113, dpP0)
        End Select
    End Sub

End Module
