' modSlackStyles routines of modSlackStyles.vb that 004, 013 also compile each (linked).

Partial Module modSlackStyles

    '*************************************************************************************************
    '*
    '*      Name:       DartedSlacksFront
    '*      Purpose:    This procedure draws the front of
    '*                  darted slacks with a standard waist
    '*                  and or a coin pocket.
    '*	    Update:     V7.0 - Four darts on WildCut Back
    '*	                STY-6715 - Adding the ability to have a fly front.
    '*	                18-Feb-06
    '*      Called by:  DrawPantsFront()
    '*************************************************************************************************
    Friend Sub DartedSlacksFront()
        Dim dpDirection As Point2d
        Try
            ' GetPantDimensions receives the full set of shared front and back points, widths,
            ' grain offsets, hem widths, crotch extensions and dart values. Every drawing step
            ' below reads these shared points, so it must run first.
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, _
                                   FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, _
                                   FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' Ss and Inseam come from SlackFrontPantLength and are then passed to the knee-line,
            ' side-seam, hem and cuff calls below. SlackFrontPantLength must therefore run before
            ' GetFrontKneeLine.
            Call SlackFrontPantLength(Ss, Inseam)

            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Layer and colour are set before the first Add call so the front outline lands on
            ' LFRONT. AddSeams later uses the same layer and colour pair.
            gActiveCAD.SetLayer(-1, LFRONT)
            gActiveCAD.SetColor(-1, colLFront)

            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            ' Elastic and drawstring waists skip the dart count entirely. For other waists, a
            ' NumFWaistDarts value outside the four listed cases draws no waistline in this block.
            Select Case udtStyle.LWaist

                Case ELASTICWAIST

                    Call DrawElasticFrontPantDarts(FSideWaist, RDart1, _
                                                   LDart1, DartPt1, RDart2, LDart2, DartPt2)

                Case DRAWSTRING, ELASTICDRAWSTRING

                    Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case Else

                    Select Case udtStyle.NumFWaistDarts

                        Case ZERODART

                            ' A seated figure with a centre-front drop gets two arcs that meet at
                            ' the point LocateMid places between the waist ends. Each arc uses a
                            ' control point 0.25 in from its end. Each LENGTHOFARC call gets the
                            ' same three points as its AddArcBP call, so gdFWaistLength is the sum
                            ' of the two drawn arcs.
                            If udtMeas.SeatedFigure = True And _
                                udtSetting.CfDrop > 0.0 Then

                                Call LocateMid(CfWaistPt, FSideWaist, dpP0)
                                dpP1.X = FSideWaist.X + 0.25
                                dpP1.Y = FSideWaist.Y
                                Call AddArcBP(FSideWaist, dpP1, dpP0)
                                gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                                dpP1.X = CfWaistPt.X - 0.25
                                dpP1.Y = CfWaistPt.Y
                                Call AddArcBP(CfWaistPt, dpP1, dpP0)
                                gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                            Else
                                Call AddLineBP(CfWaistPt, FSideWaist)
                                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                            End If

                            ' The faced-waist facing is drawn only in the zero-dart branch. Its
                            ' lower side point is placed along the side-seam arc at WaistbandWidth
                            ' from FSideWaist.
                            If udtStyle.LWaist = FACEDWAIST Then

                                Call LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                                Call Locate(CfWaistPt, dpDirection, udtSetting.WaistbandWidth, RightBot)
                                Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, _
                                                              LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)

                            End If

                        Case ONEDART

                            Call DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)

                        Case TWODART

                            Call DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, _
                                                       RDart2, LDart2, DartPt2)
                        Case THREEDART

                            Call DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, _
                                                         RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select

            End Select

            ' Straight-style waist fits get a straight side seam above the hip, drawn as markings
            ' for a zipper closure. Every other fit curves through FMidSideHip.
            Select Case udtStyle.WaistFit

                Case STRAIGHTSTYLE

                    Select Case udtStyle.LClosure

                        Case ZIPPERCLOSURE

                            Call DrawMarkings(FSideWaist, FSideHip)

                        Case Else

                            Call AddLineBP(FSideWaist, FSideHip)
                    End Select

                Case Else

                    Call AddArcBP(FSideWaist, FMidSideHip, FSideHip)

            End Select

            ' Shorts get a marking across the hip level, from the mid-hip X to the side hip, both
            ' at FSideHip.Y.
            If giGarmentType = SHORTSGARMENT Then

                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y
                Call DrawMarkings(dpP0, FSideHip)

            End If

            If udtStyleText.LStyle = "Side Placket" Then

                Call FrontSideseamPlacket(FSideWaist, Ss)

            End If

            If udtStyle.LClosure = ZIPPERCLOSURE Then

                Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            End If

            'Draw the perpendicular |_ for the hip.
            Call FilledRectangleMarking(FSideHip)

            ' The hip perpendicular drops 1 + HipShape below the side hip. For example, HipShape
            ' 0.5 gives a 1.5-unit segment.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
            Call AddLineBP(FSideHip, dpP1)

            ' The knee line is drawn only when the finished length reaches past the knee measured
            ' from the crotch. For example, KneeDepth 22 and crotch depth 10 give a threshold of
            ' 12, so a finished length of 10 draws no knee line and leaves gdFKneeWidth unchanged.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then

                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

            End If

            ' The grainline sits FGrain to the right of the side hip and runs from hip level down
            ' to 2 above the side-seam end point Ss.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2.0
            Call DrawGrainline(dpP0, dpP1)

            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure

                Case SlackConstants.FLYFRONT

                    Call DrawMarkings(CfWaistPt, FMidHip)

                Case Else

                    Call AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            Call DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' A rolled cuff is drawn only for BOYFRIEND, BELLBOTTOM and STRAIGHTLEG legs. Any
            ' other leg style with a rolled-cuff hemline gets neither a cuff nor the standard
            ' hemline.
            If udtStyle.PantsHemline = SlackConstants.ROLLEDCUFF Then

                Select Case udtStyle.PantLegStyle

                    Case BOYFRIEND

                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
                        ' For example, FCrotchExt 2 puts this point at X = 1.25 and 2 below the
                        ' crotch point.
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        Call RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case BELLBOTTOM, STRAIGHTLEG

                        ' The cuff start is offset right of the grainline by half the hem width
                        ' plus KneeCir, at knee depth below the side waist raised by SsDrop. For
                        ' example, side hip X 10, FGrain 2, FHem 8 and KneeCir 0.5 give X = 16.5.
                        ' Only dpP0 is passed on.
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2.0) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - (FHem / 2.0) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        Call StraightLegRolledCuff(dpP0, Ss, Inseam)

                End Select

            Else

                Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            End If

            If udtMeas.SeatedFigure = True Then

                Call DrawPantsCrotchTuck(FMidHip, FSideHip)
                Call DrawFrontHipDart(FSideWaist, FSideHip)

            End If

            If udtStyle.LClosure = SlackConstants.FLYFRONT Then

                Call CutOnFlyFront(CfWaistPt, FMidHip)

            End If

            If udtSetting.SeamAll > 0.0 Then

                Call AddSeams(LFRONT, colLFront, True)

            End If

            ' The label X is halfway between 0 and the side hip. Its Y is LFDartLength + 1 below
            ' the centre-front waist.
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1.0)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LFRONT)

            ' For jackets, the front piece is moved down by the waist height plus 3 or 7,
            ' depending on length. For example, CfWaistPt.Y = 0 with LENGTHWAIST gives Y = -3. Any
            ' other ULength leaves dpP0 at the label position set above.
            If giGarmentType = JACKETGARMENT Then

                Select Case udtStyle.ULength

                    Case LENGTHWAIST

                        dpP0.X = 0.0
                        dpP0.Y = -(CfWaistPt.Y + 3.0)

                    Case LENGTHLEGREF

                        dpP0.X = 0.0
                        dpP0.Y = -(CfWaistPt.Y + 7.0)

                End Select

                Call SeparatePieces(LFRONT, dpP0)

                ' The centre-front waist height is kept in the shared sloper Y offset after the
                ' piece is moved.
                gdSloperYOffset = CfWaistPt.Y

            End If

        Catch ex As Exception

            ' The routine's own name is passed to GeneralError along with the exception, so the
            ' error report names DartedSlacksFront.
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProc, ex)

        End Try
    End Sub

    '*************************************************************************************************
    '*
    '*      Name:       DartedSlacksBack
    '*      Purpose:    This procedure draws the back of
    '*                  darted slacks with a standard waist
    '*                  and or a coin pocket.
    '*      Updated:    V7.0 - Four darts on WildCut Back
    '*	    Update:     V7.1 STY-6766 - Adding ability to have darts on a hipyoke pattern.
    '*	                19-Jan-07
    '*  Called by: DrawPantsBack()
    '*************************************************************************************************
    Friend Sub DartedSlacksBack()

        ' The back sets its layer before fetching dimensions, so every back entity goes on LBACK.
        gActiveCAD.SetLayer(-1, LBACK)
        gActiveCAD.SetColor(-1, colLBack)

        'Get the base station values to determine length of out and grain
        '*********************************************************************************************
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, _
                                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, _
                                FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        '*********************************************************************************************
        'Draws the Southside Seamline on the back
        '*********************************************************************************************

        Call SlackBackPantLength(Ss, Inseam)

        ' The back knee points are written into the same SsAtKnee and InseamAtKnee variables the
        ' front uses. This call must follow SlackBackPantLength, which sets Ss and Inseam.
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, _
                             SsAtKnee, InseamAtKnee)

        ' The back uses the same 0.25 rise above the side hip as the front for its side-seam curve
        ' point.
        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        Select Case udtStyle.LWaist

            Case ELASTICWAIST

                ' WildCut elastic backs pass the front side waist and the centre-back waist. Plain
                ' elastic backs pass only FSideWaist.
                If udtStyle.WildCut = True Then

                    Call DrawWildCutElasticPantBackDarts(FSideWaist, CbWaistPt)

                Else

                    Call DrawElasticPantBackDarts(FSideWaist)

                End If

            Case DRAWSTRING, ELASTICDRAWSTRING

                Call DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case Else

                ' Case Else covers ONEDART and any other count, including zero, so a non-elastic,
                ' non-drawstring back always gets at least one dart.
                Select Case udtStyle.NumBWaistDarts

                    Case TWODART

                        If udtStyle.WildCut = True Then

                            Call DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)

                        Else

                            Call DrawTwoBackPantDarts()

                        End If

                    Case THREEDART

                        If udtStyle.WildCut = True Then

                            Call DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)

                        Else

                            Call DrawThreeBackPantDarts(BSideWaist)

                        End If

                    Case Else
                        If udtStyle.WildCut = True Then

                            Call DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)

                        Else

                            Call DrawOneBackPantDart()

                        End If

                End Select

        End Select

        ' A WildCut back ignores WaistFit and always draws a straight side seam or zipper markings
        ' above the hip.
        If udtStyle.WildCut = True Then

            Select Case udtStyle.LClosure

                Case ZIPPERCLOSURE

                    Call DrawMarkings(BSideWaist, BSideHip)

                Case Else

                    Call AddLineBP(BSideWaist, BSideHip)
            End Select

        Else

            Select Case udtStyle.WaistFit

                Case STRAIGHTSTYLE

                    Select Case udtStyle.LClosure

                        Case ZIPPERCLOSURE

                            Call DrawMarkings(BSideWaist, BSideHip)

                        Case Else

                            Call AddLineBP(BSideWaist, BSideHip)
                    End Select

                Case Else

                    Call AddArcBP(BSideWaist, BMidSideHip, BSideHip)

            End Select

        End If

        If giGarmentType = SHORTSGARMENT Then

            dpP0.X = BMidHip.X
            dpP0.Y = BSideHip.Y
            Call DrawMarkings(dpP0, BSideHip)

        End If

        Call FilledRectangleMarking(BSideHip)

        'Draw the perpendicular |_ for the hip
        '**************************************************************************************************
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
        Call AddLineBP(BSideHip, dpP1)

        ' The back grainline is mirrored from the front, placed BGrain to the left of the side
        ' hip.
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2.0
        Call DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then

            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

        End If

        '*******************************************************************
        'Draws the crotchline and waistline
        '*******************************************************************
        Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        ' The centre-back seam is always a solid line because the back has no fly branch.
        ' gdBCrotchLength adds this straight segment to the crotch arc length.
        Call AddLineBP(BMidHip, CbWaistPt)

        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtStyle.LClosure = ZIPPERCLOSURE Then

            Call BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        End If

        If udtMeas.SeatedFigure = True Then

            Call DrawBackHipDart(BSideWaist, BSideHip)

        End If

        If udtStyleText.LStyle = "Side Placket" Then

            Call BackSideseamPlacket(BSideWaist, Ss)

        End If

        Call DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, _
                                   BGrain, BHem, Ss, Inseam)

        If udtStyle.PantsHemline = SlackConstants.ROLLEDCUFF Then

            Select Case udtStyle.PantLegStyle

                Case BOYFRIEND

                    dpP0.X = BSideHip.X
                    ' The boyfriend cuff start on the back is measured from the side waist,
                    ' HipDepth + 1 down. The front measures from the side hip instead.
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1.0)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y
                    Call RolledCuff(dpP0, Ss, dpP1, Inseam)

                Case BELLBOTTOM, STRAIGHTLEG

                    dpP0.X = BSideHip.X - BGrain - (BHem / 2.0) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2.0) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call StraightLegRolledCuff(dpP0, Ss, Inseam)

            End Select

        Else

            Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)

        End If

        If udtSetting.SeamAll > 0.0 Then

            Call AddSeams(LBACK, colLBack, True)

        End If

        ' For example, gdBodyWidth 16 puts the back label at X = -14, 4 below the centre-back
        ' waist.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0

        gsPieceName = "Back"

        Call DrawText(dpP0, LBACK)

        ' Jacket backs use gdSloperXOffset for X and the front waist height for Y. As on the
        ' front, an unmatched ULength leaves dpP0 at the label position.
        If giGarmentType = JACKETGARMENT Then

            Select Case udtStyle.ULength

                Case LENGTHWAIST

                    dpP0.X = gdSloperXOffset
                    dpP0.Y = -(CfWaistPt.Y + 3.0)

                Case LENGTHLEGREF

                    dpP0.X = gdSloperXOffset
                    dpP0.Y = -(CfWaistPt.Y + 7.0)

            End Select

        Else

            ' Non-jacket placement depends on LDarts, not NumBWaistDarts. Two darts shift the
            ' piece by -(6 + PleatWidth); otherwise it uses the front side-hip X fetched by
            ' GetPantDimensions.
            If udtStyle.LDarts = TWODART Then

                dpP0.X = -(6.0 + udtSetting.PleatWidth)
                dpP0.Y = 0.0

            Else

                dpP0.X = FSideHip.X
                dpP0.Y = 0.0

            End If

        End If

        Call SeparatePieces(LBACK, dpP0)

    End Sub

End Module
