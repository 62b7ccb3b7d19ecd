' Draws pant pattern pieces onto CAD layers: the pull-on pants back, the yoke-jeans front and
' back, the jeans yoke, and a princess-seam front split into centre and side pieces. Each routine
' refreshes the shared sloper points through GetPantDimensions, sets a layer and colour, draws
' lines and arcs, and records lengths in module-level totals such as gdBWaistLength and
' gdBCrotchLength. The routines share working points (dpP0, dpP1, LegLength, dAngle) that each
' step overwrites, so a value is only good until the next assignment. YokeJeansBack leaves
' BackYokePt, YokeSideWaist and gdYokeLength set and then calls JeansYoke, which needs those
' values to shape the yoke.
Partial Module modSlackStyles

    Friend Sub PullOnPantsBack()

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, _
                          BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'SetCAD layer for this piece
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' Replaces the BDart value returned by GetPantDimensions with a fixed 0.5 before the
        ' length and knee routines run.
        BDart = 0.5
        'Locate Ss and Inseam poins on sloper
        SlackBackPantLength(Ss, Inseam)

        'Get Back SsAtKnee and InseamAtKnee
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' Moves the side waist straight above the side hip, so this back's side seam starts out
        ' vertical.
        BSideWaist.X = BSideHip.X

        ' Wild cut re-places CbWaistPt and BSideWaist at their own distances from BSideHip with
        ' the negative wild-cut angle. This swings the whole waist about the side hip before the
        ' waist line is drawn.
        If udtStyle.WildCut Then
            dAngle = DEG2RAD(gdWildCutAngle)
            LegLength = LINELENGTH(BSideHip, CbWaistPt)
            LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
            dpP1.X = -(gdBodyWidth - 3)
            dpP1.Y = CbWaistPt.Y
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(BSideHip, BSideWaist)
            LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)
            AddLineBP(CbWaistPt, BSideWaist)
            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            ' Closure 21 draws the side seam as markings instead of a cut line, and
            ' BackSideButtonClosure later adds the closure on the same edge.
            Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select
        Else
            ' The Y values are compared after rounding to 3 decimals, so tiny floating differences
            ' still count as level. A level waist gets a straight line; otherwise a three-point
            ' arc passes through a point on the CB waist height at X = -(gdBodyWidth - 3), for
            ' example -7 when gdBodyWidth is 10.
            If Math.Round(CbWaistPt.Y, 3) = Math.Round(BSideWaist.Y, 3) Then
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Else
                dpP1.X = -(gdBodyWidth - 3)
                dpP1.Y = CbWaistPt.Y
                AddArcBP(CbWaistPt, dpP1, BSideWaist)
                gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)
            End If
            Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select
        End If

        dpP1.X = BSideHip.X
        ' Extends the side seam down from the hip by 1 plus HipShape, so a HipShape of 0.5 gives a
        ' 1.5 drop.
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'Draw Grain Line
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        ' The knee line is drawn only when the finished length reaches past the knee. For example,
        ' with KneeDepth 23 and gdCrotchDepth 10, any PantsFinLength over 13 qualifies.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            'Draw Back KneeLine AtKnee Y
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'draw back crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        ' Back crotch length is the straight CB segment plus the curved crotch arc measured just
        ' above.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtStyle.LClosure = 21 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        ' A straight hemline hands off to a cuff routine chosen by leg style; any other hemline
        ' gets the back hemline instead.
        If udtStyle.PantsHemline = PantHemline.Straight Then
            Select Case udtStyle.PantLegStyle
                Case PantLegs.RollCuff
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    RolledCuff(dpP0, Ss, BCrotchPt, Inseam)
                Case PantLegs.BootCut, PantLegs.TaperLeg
                    ' The cuff reference sits half a hem in from the grain line, less KneeCir, at
                    ' knee depth below the side waist. For example, hip X -10, BGrain 5, BHem 8
                    ' and KneeCir 1 give X = -12.
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        If udtMeas.SeatedFigure Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        ' Seam allowance is added to layer 112 only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        'Add Text
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        ' Layer 112 is handed to SeparatePieces with a point at the front side-hip X on Y 0.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Front piece for yoke jeans. Any exception is reported through GeneralError with this
    ''' method's name, so a failure stops the remaining drawing without propagating.
    ''' </summary>
    Friend Sub YokeJeans()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, _
            BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            'Locate Ss and Inseam poins on sloper
            SlackFrontPantLength(Ss, Inseam)

            'Get Front KneeLine
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' The side seam is a three-point arc whose middle point lies 0.25 above the hip point
            ' at the hip's X.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            AddLineBP(FSideWaist, CfWaistPt)
            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            FilledRectangleMarking(FSideHip)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                'Draw Front KneeLine AtKnee Y
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw Grain Line
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'draw front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' Closure 9 draws the CF line as markings, and CutOnFlyFront later builds the fly on
            ' that edge.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'Draw front Side piece to SS at knee
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            If udtStyle.PantsHemline = PantHemline.Straight Then
                Select Case udtStyle.PantLegStyle
                    Case PantLegs.RollCuff
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' The rolled-cuff reference is derived from the crotch extension. For
                        ' example, FCrotchExt 2 with FCrotchPt.Y -10 gives the point (1.25, -12).
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case PantLegs.BootCut, PantLegs.TaperLeg
                        ' The front grain lies FGrain to the right of the side hip, so the cuff
                        ' reference adds FGrain where the back subtracts BGrain.
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 - udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            'create seam
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            'Add Text
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim currentMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back piece for yoke jeans, with its top cut away at the yoke line. It ends by calling
    ''' JeansYoke, which reuses the yoke points set here.
    ''' </summary>
    Friend Sub YokeJeansBack()

        'SetCAD layer for this piece
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, _
        BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Locate Ss and Inseam poins on sloper
        SlackBackPantLength(Ss, Inseam)

        'Get Back SsAtKnee and InseamAtKnee
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' YokeSideWaist is found 1.5 along the side-seam arc, which runs through a point 0.25
        ' above the hip.
        LocatePtArc(BSideWaist, dpP1, BSideHip, 1.5, YokeSideWaist)

        LegLength = LINELENGTH(CbWaistPt, BMidHip)
        ' BackYokePt lies one third of the way down the CB line, for example 3 from the waist on a
        ' 9-long CB.
        Locate(CbWaistPt, BMidHip, LegLength / 3, BackYokePt)

        ' Only the part of the side arc below the yoke is drawn. gdYokeLength stores the yoke seam
        ' so JeansYoke can match it.
        AddArcBP(BSideHip, dpP1, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)
        gdYokeLength = LINELENGTH(BackYokePt, YokeSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        FilledRectangleMarking(BSideHip)

        'Draw Grain Line
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            'Draw Back KneeLine AtKnee Y
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'draw back crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        ' The CB line stops at BackYokePt, yet the crotch length below is still measured from
        ' CbWaistPt. The total therefore includes the part that sits on the yoke.
        AddLineBP(BMidHip, BackYokePt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        If udtStyle.PantsHemline = PantHemline.Straight Then
            Select Case udtStyle.PantLegStyle
                Case PantLegs.RollCuff
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    ' Unlike YokeJeans, the back cuff reference is simply the crotch point.
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case PantLegs.BootCut, PantLegs.TaperLeg
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        'Add Text
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 7
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        JeansYoke()
    End Sub

    ''' <summary>
    ''' GetPantDimensions refreshes BSideWaist, but YokeSideWaist, BackYokePt and gdYokeLength are
    ''' not among its arguments. This routine therefore needs YokeJeansBack to have run first.
    ''' </summary>
    Friend Sub JeansYoke()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' The dart legs and apex give the angle used to close the back dart into the yoke.
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

        'SetCAD layer for this piece
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)


        dAngle = CalcAngle(DartPt1, RDart1, LDart1)

        AddLineBP(CbWaistPt, BackYokePt)

        ' BSideWaist and YokeSideWaist are re-placed at their own distances from the dart point,
        ' turned by the dart angle. These shared points stay changed after this routine.
        LegLength = LINELENGTH(DartPt1, BSideWaist)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

        LegLength = LINELENGTH(DartPt1, YokeSideWaist)
        LinePt(DartPt1, YokeSideWaist, LegLength, dAngle, YokeSideWaist)
        ' Pulls YokeSideWaist back to gdYokeLength from BackYokePt, so the yoke seam matches the
        ' one drawn on the back piece.
        Locate(BackYokePt, YokeSideWaist, gdYokeLength, YokeSideWaist)

        'arc back side waist to Side Back(dart)
        dpP0.X = CbWaistPt.X + 0.25
        dpP0.Y = CbWaistPt.Y
        AddArcBP(CbWaistPt, dpP0, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)

        AddLineBP(BSideWaist, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)

        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        'Add Text
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Jeans Yoke"
        DrawText(dpP0, 132)

        dpP0.X = FSideHip.X
        ' The yoke uses the same X reference as the back but Y 3.
        dpP0.Y = 3
        SeparatePieces(132, dpP0)
    End Sub

    ''' <summary>
    ''' Princess front: the centre part goes on layer 108 and the side part on layer 109. Both share
    ''' the dart apex, and a vertical seam runs down from it to Ss height.
    ''' </summary>
    Friend Sub PrincessSeamPantFront()
        Try

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, _
            BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            'Locate Ss and Inseam poins on sloper
            SlackFrontPantLength(Ss, Inseam)

            'Get Front KneeLine
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

            ' Full-width waist: both dart legs are set to the apex X, so the seam runs straight up
            ' to the waist. CF is set to X 0 and the side waist is set straight above the side
            ' hip.
            If udtStyle.LWaist = WaistStyle.FullWidth Then

                RDart1.X = DartPt1.X 'these two lines to make the cw line straight down top the dart
                LDart1.X = DartPt1.X

                CfWaistPt.X = 0 '' to make the CF side seam
                FSideWaist.X = FSideHip.X
            End If

            'SetCAD layer for this piece
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            AddLineBP(CfWaistPt, RDart1)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' The princess seam is a vertical line from the dart apex down to the Ss level. It is
            ' drawn on both layers.
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                'Draw Front KneeLine AtKnee Y
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(InseamAtKnee, dpP0)
                gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)
            End If

            'Draw Grain Line
            dpP0.X = FSideHip.X + (FGrain + 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain + 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            If udtMeas.SeatedFigure Then
                ' For a seated figure, a centre line plus markings 0.5 above and below the hip
                ' level span from FMidHip to the dart X, a band 1 deep.
                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X
                dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)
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


            'SetCAD layer for SIDE
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            AddLineBP(LDart1, FSideWaist)

            LegLength = LINELENGTH(CfWaistPt, RDart1)
            ' The front waist is the two waist segments without the dart intake. For example, 3.5
            ' plus 4 gives 7.5.
            gdFWaistLength = LegLength + LINELENGTH(LDart1, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' A full-width waist gets a straight side seam, shown as markings for closure 21.
            ' Other waists get the arc bulging 0.25 above the hip.
            Select Case udtStyle.LWaist
                Case WaistStyle.FullWidth
                    Select Case udtStyle.LClosure
                        Case 21
                            DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select

            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                'Draw Front KneeLine AtKnee Y		
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP1, SsAtKnee)
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If

            'Draw Grain Line
            dpP0.X = FSideHip.X + (FGrain - 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            DrawPrincessPantsFrontSSInseam(DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            ' The princess front hemline is drawn only for boot-cut, roll-cuff and
            ' cuffed-parachute legs; other leg styles get none here.
            Select Case udtStyle.PantLegStyle
                Case PantLegs.BootCut, PantLegs.RollCuff, PantLegs.CuffedParachute
                    ' add hemline fornt
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, Inseam)
            End Select

            'put name of the piece here
            dpP0.X = FSideHip.X + (FGrain + 0.5)
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            'SIDE label
            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Side Front"
            DrawText(dpP0, 109)

            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(DartPt1, FSideHip)
            End If

            If udtMeas.SeatedFigure Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            If udtStyle.LClosure = 21 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            If udtStyle.LClosure = 9 Then
                'call subroutine
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            ' Seam allowances go on both front layers, each with its own colour, only when SeamAll
            ' is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            ' Only garment type 5 moves the centre piece, and it stores gdSloperYOffset. The shift
            ' is 3 below -CfWaistPt.Y for hip-length items and 7 for mid-hip items; for example,
            ' CfWaistPt.Y 0 gives -3 or -7.
            Select Case giGarmentType

                Case 5
                    Select Case udtStyle.ULength
                        Case WaistLineStyle.ToHipItem
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case WaistLineStyle.MidHipItem
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 7)
                    End Select
                    SeparatePieces(108, dpP0)
                    gdSloperYOffset = CfWaistPt.Y
            End Select

            ' The side piece always shifts 3 left. Its vertical offset matches the centre piece
            ' for type 5 and is 0 otherwise.
            Select Case giGarmentType

                Case 5
                    Select Case udtStyle.ULength
                        Case WaistLineStyle.ToHipItem
                            dpP0.X = -3
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case WaistLineStyle.MidHipItem

                            dpP0.X = -3
                            dpP0.Y = -(CfWaistPt.Y + 7)
                    End Select

                Case Else
                    dpP0.X = -3
                    dpP0.Y = 0
            End Select
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            Dim currentMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub

End Module
