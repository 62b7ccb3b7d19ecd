' Draws pant back and front patterns. In the princess-seam and contour backs, the back is split
' into a Back piece on layer 112 and a Side Back piece on layer 113; the contour front goes on
' layer 108. Each routine first fills the shared module-level points and measures through
' GetPantDimensions, then calls the length and knee-line routines that read those values, so that
' order must hold. Lines and arcs are added to the active CAD drawing on whatever layer and colour
' were last set, and scratch points such as dpP0, dpP1, P0 and P1 are reassigned before each use.
' Waist, crotch and knee lengths are left in globals, seams are added when SeamAll is positive,
' and the pieces are labelled and moved apart at the end.
Partial Module modSlackStyles

    ''' <summary>
    ''' Draws the elastic-back princess-seam back, where the back dart runs the full leg and becomes
    ''' the seam between Back and Side Back.
    ''' </summary>
    Friend Sub PrincessSeamPantElasticBack()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        Dim dDartWidth As Double
        ' For a jumpsuit (garment type 5), ULength picks how the dart legs are found. Any other
        ' garment, or any other ULength, uses a zero-width dart at BDartPosition.
        If giGarmentType = 5 Then
            If udtStyle.ULength = 0 Then
                ' GetBackDartPoint supplies DartPt1's X, and GetBackDartWidth gives the full
                ' width, which is halved so the legs sit evenly on both sides. For example, a
                ' width of 1.0 puts LDart1 at DartPt1.X - 0.5 and RDart1 at DartPt1.X + 0.5.
                GetBackDartPoint(DartPt1, dpP0)
                dDartWidth = GetBackDartWidth(BWaist, gdBodyWidth - Math.Abs(BSideHip.X))
                If dDartWidth <> 0 Then
                    dDartWidth = (dDartWidth / 2)
                End If
                LDart1.X = DartPt1.X - dDartWidth
                LDart1.Y = CbWaistPt.Y
                RDart1.X = DartPt1.X + dDartWidth
                RDart1.Y = LDart1.Y
                ' Only the Y of the point from GetBackDartPoint is replaced; its X is kept, so the
                ' dart tip lies LBDartLength below the waist.
                DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
            ElseIf udtStyle.ULength = 3 Then
                GetBackDartPoint(DartPt1, dpP0)
                ' The dart legs come from the empire-line globals gdpEmpireBRDart and
                ' gdpEmpireBLDart, which must already be set when ULength is 3.
                RDart1.X = gdpEmpireBRDart.X
                RDart1.Y = CbWaistPt.Y
                LDart1.X = gdpEmpireBLDart.X
                LDart1.Y = RDart1.Y
                DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
            Else
                Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
                LDart1.Y = CbWaistPt.Y
                ' Both legs and the tip share one X, so the dart has no width and only marks where
                ' the pieces divide.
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

        ' The side waist is forced straight above the side hip. The hem's centre point takes the
        ' dart's X at hem level, for use by the shorts hemline below.
        BSideWaist.X = BSideHip.X
        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25
        BCenterHem.X = LDart1.X
        BCenterHem.Y = Ss.Y

        'Back Center
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' Waist styles 2, 3, 5 and 12 get a gored casing. Styles 1, 9 and 13 get a plain line to
        ' the dart leg, with the waist length taken from CB waist to side waist. Any other style
        ' draws no waist edge here.
        Select Case udtStyle.LWaist
            Case 2, 3, 5, 12
                DrawPantsGoredBackCasing(CbWaistPt, BSideWaist, LDart1, BSideHip)
            Case 1, 9, 13
                AddLineBP(CbWaistPt, RDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        ' The Back piece runs from the left dart leg down through the tip to hem level. The Side
        ' Back repeats this from the right leg further on.
        AddLineBP(LDart1, DartPt1)
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        ' The knee line is drawn only when the finished length is greater than KneeDepth minus
        ' gdCrotchDepth. For example, a knee depth of 23 and a crotch depth of 10 need a finished
        ' length over 13. The same test at the Side Back adds its share, so gdBKneeWidth is the
        ' sum of both halves.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP1.X = DartPt1.X
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        ' The crotch length is the straight CB seam plus the crotch curve.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        ' The Back grainline sits at BGrain + 2 from the side hip and the Side Back one at BGrain
        ' - 2, so they are 4 apart. For example, with BGrain 5 they fall at 7 and 3 left of the
        ' side hip.
        dpP0.X = BSideHip.X - (BGrain + 2)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain + 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'Back Side
        'assume mid-Hip is at 0.25 above Side Hip
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        Select Case udtStyle.LWaist
            Case 1, 9, 13
                AddLineBP(BSideWaist, RDart1)
        End Select
        ' Closure 21 turns the side seam into markings and adds a button closure further on.
        Select Case udtStyle.LClosure
            Case 21
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)
        End Select
        FilledRectangleMarking(BSideHip)
        AddLineBP(RDart1, DartPt1)
        FilledRectangleMarking(DartPt1)
        dpP1.X = BSideHip.X
        ' A short guide line drops from the side hip by 1 plus HipShape.
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP0.X = DartPt1.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(SsAtKnee, dpP0)
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If

        dpP0.X = BSideHip.X - (BGrain - 2)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain - 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtStyle.LClosure = 21 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        ' The side seam and inseam below the hip are delegated to this routine, which receives the
        ' knee level through SsAtKnee.Y.
        DrawPrincessPantsBackSSInseam(DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)
        Select Case udtStyle.PantLegStyle
            ' Only shorts styles 1, 2 and 5 get a separate hemline, and only when seams are on.
            Case 1, 2, 5  'Shorts
                If udtSetting.SeamAll > 0 Then DrawPrincessPantsBackHemline(BCenterHem, Ss, Inseam)
        End Select
        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True) 'Back
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True) 'Side Back

        ' Labels are placed relative to the body width, 3 apart, 4 below the CB waist.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        DrawText(dpP0, 113)

        Select Case giGarmentType
            Case 5 'jumpsuit
                ' For jumpsuits, ULength sets the shift. Cases 1, 2 and 3 also copy the back X
                ' offset into gdSideBackXOffset. Any other value leaves gdSideBackXOffset as it
                ' was.
                Select Case udtStyle.ULength
                    Case 1, 3
                        dpP0.X = gdBackXOffset - 3
                        dpP0.Y = -(CfWaistPt.Y + 3)
                        gdSideBackXOffset = gdBackXOffset
                    Case 2
                        dpP0.X = gdBackXOffset - 3
                        dpP0.Y = -(CfWaistPt.Y + 7)
                        gdSideBackXOffset = gdBackXOffset
                    Case Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -CfWaistPt.Y
                End Select
                SeparatePieces(112, dpP0) 'Back
                ' Only X is changed, so the Side Back takes the same Y shift as the Back.
                dpP0.X = gdSideBackXOffset
                SeparatePieces(113, dpP0) 'SBack
                ' With ULength 0, the pieces are moved onto layers 104 and 105.
                If udtStyle.ULength = 0 Then
                    ChangeJumpsuitLayers(112, 104)
                End If
                If udtStyle.ULength = 0 Then
                    ChangeJumpsuitLayers(113, 105)
                End If
            Case Else
                ' For other garments, the Back is placed 3 left of the Side Back, both at Y 0.
                dpP0.X = FSideHip.X - 3
                dpP0.Y = 0
                SeparatePieces(112, dpP0) 'Back
                dpP0.X = FSideHip.X
                dpP0.Y = 0
                SeparatePieces(113, dpP0) 'SBack
        End Select

    End Sub

    ''' <summary>
    ''' Draws the contour pant front on layer 108. Any exception is reported through GeneralError
    ''' with this method's name, unlike the two back routines, which have no handler.
    ''' </summary>
    Friend Sub ContourPantFront()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Dart counts 1 to 3 are drawn by helper routines. With 0 darts, a straight waist is
            ' drawn and its length stored. Any other count draws no waist edge.
            Select Case udtStyle.NumFWaistDarts
                Case 0
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case 1
                    DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                Case 2
                    DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case 3
                    DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
            End Select
            'assume mid-Hip is at 0.25 above Side Hip
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            ' The grainline stands FGrain right of the side hip and runs to 2 above hem level.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            ' Closure 9 marks the centre front instead of cutting it, so the fly can be cut on
            ' later.
            Select Case udtStyle.LClosure
                Case 9 'pleats left center so fly is cut on
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            ' The side knee point is half the hem width plus KneeCir left of the grain, at
            ' KneeDepth below the waist, raised by SsDrop. For example, with FGrain 4, FHem 9 and
            ' KneeCir 0.5, it lands at FSideHip.X - 1.
            dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            AddLineBP(dpP0, dpP1)
            dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            ' INCHtoRAD turns half of PantFlare into an angle at the knee point. LinePt uses the
            ' current knee-to-hem length and the negated angle, and its result overwrites Ss
            ' before the line is drawn. The inseam below passes the angle with the opposite sign.
            dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
            LegLength = LINELENGTH(Ss, dpP0)
            LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
            AddLineBP(dpP0, Ss)

            'front leg
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
            dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
            dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            AddArcBP(dpP0, dpP1, dpP2)
            dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
            LegLength = LINELENGTH(Inseam, dpP1)
            LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
            AddLineBP(Inseam, dpP1)
            ' The hem curves through a point 1 left of and 0.5 above the inseam corner.
            dpP1.X = Inseam.X - 1
            dpP1.Y = Inseam.Y + 0.5
            AddArcBP(Ss, dpP1, Inseam)

            'front Detail
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)
            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True) 'Front

            ' The label sits midway across the front, one below the dart length.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch myError As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, myError)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the contour back. The back is cut along the grainline into Back (layer 112) and Side
    ''' Back (layer 113), and their seam edges spread 0.5 each way from the grainline at crotch
    ''' level.
    ''' </summary>
    Friend Sub ContourPantBack()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' BDart overrides the value set by GetPantDimensions. vP1 is the grainline at crotch
        ' level, the centre for both seam curves.
        BDart = 0.5
        Dim vP1 As modStructures.Point2d
        vP1.X = BSideHip.X - BGrain
        vP1.Y = BCrotchPt.Y

        'Back Center
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideWaist.Y
        LegLength = LINELENGTH(CbWaistPt, dpP1)
        ' BSideWaist is recomputed by Locate from the CB waist toward the side-hip X, using BWaist
        ' + 0.5. The extra 0.5 matches the 0.25 + 0.25 taken out on each side of Int1 below.
        Locate(CbWaistPt, dpP1, BWaist + 0.5, BSideWaist)
        P0.X = BSideHip.X - BGrain
        P0.Y = BSideHip.Y + 1
        P1.X = BSideHip.X - BGrain
        P1.Y = Ss.Y
        ' Int1 is where the waist meets the vertical grainline. P1 is reused here, first as the
        ' grainline's lower end and then as the Side Back waist end. P2 is the Back waist end on
        ' the CB side.
        FindInt(CbWaistPt, dpP1, P0, P1, Int1)
        Locate(Int1, CbWaistPt, -0.25, P1)
        Locate(Int1, CbWaistPt, 0.25, P2)
        dpP0.X = Int1.X
        dpP0.Y = BSideHip.Y + 1
        ' Both pieces' seam edges run from their waist ends to the same point on the grainline, 1
        ' above the side hip, closing the 0.5 waist gap there.
        AddLineBP(P2, dpP0)
        AddLineBP(CbWaistPt, P2)
        gdBWaistLength = LINELENGTH(CbWaistPt, P2)
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y + 1
        ' The Back seam bulges 0.5 toward CB at crotch level. The Side Back curve bulges 0.5 the
        ' other way.
        dpP1.X = vP1.X - 0.5
        dpP1.Y = vP1.Y
        dpP2.X = BSideHip.X - BGrain
        dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        AddArcBP(dpP0, dpP1, dpP2)

        'back leg
        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
        dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        AddArcBP(BCrotchPt, dpP1, dpP2)
        dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
        LegLength = LINELENGTH(dpP0, Inseam)
        LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
        AddLineBP(dpP0, Inseam)
        dpP1.X = Int1.X
        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        DrawKneeline(InseamAtKnee, dpP1)
        gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        dpP1.X = BSideHip.X - BGrain
        ' The seam runs from knee level to 1.5 above the hem. P0 is reused for its rotated end,
        ' which then starts the hem curve to the inseam.
        dpP1.Y = Ss.Y - 1.5
        LegLength = LINELENGTH(dpP0, dpP1)
        LinePt(dpP0, dpP1, LegLength, dAngle, P0)
        AddLineBP(dpP0, P0)
        dpP1.X = BSideHip.X - BGrain - 1
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, Inseam)
        dpP0.X = BSideHip.X - BGrain - 1.5
        dpP0.Y = BSideHip.Y + 1
        dpP1.X = BSideHip.X - BGrain - 1.5
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'Back Side
        'assume mid-Hip is at 0.25 above Side Hip
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        AddLineBP(P1, BSideWaist)
        ' This adds the Side Back waist to the Back part stored earlier, giving the total back
        ' waist.
        gdBWaistLength = gdBWaistLength + LINELENGTH(P1, BSideWaist)
        dpP0.X = Int1.X
        dpP0.Y = BSideHip.Y + 1
        AddLineBP(P1, dpP0)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideHip, dpP1, BSideWaist)
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'back leg
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y + 1
        dpP1.X = vP1.X + 0.5
        dpP1.Y = vP1.Y
        dpP2.X = BSideHip.X - BGrain
        dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = Int1.X
        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        DrawKneeline(dpP0, SsAtKnee)
        gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        AddLineBP(dpP0, dpP1)
        dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
        LegLength = LINELENGTH(dpP0, Ss)
        LinePt(dpP0, Ss, LegLength, dAngle, Ss)
        AddLineBP(dpP0, Ss)
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y - 1.5
        LegLength = LINELENGTH(dpP0, dpP1)
        LinePt(dpP0, dpP1, LegLength, -dAngle, P0)
        AddLineBP(dpP0, P0)
        dpP1.X = BSideHip.X - BGrain + 1
        dpP1.Y = P0.Y
        ' The hem curves through a point 1 right of the grainline at the seam end's height.
        AddArcBP(Ss, dpP1, P0)
        dpP0.X = BSideHip.X - BGrain + 2
        dpP0.Y = BSideHip.Y + 1
        dpP1.X = BSideHip.X - BGrain + 2
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'Back Details
        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True) 'Back
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True) 'Side Back
        ' Labels are 4 apart, 2 below the CB waist. The Back is shifted 6 left of the Side Back on
        ' separation.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 112)
        dpP0.X = -(gdBodyWidth - 5)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 113)
        dpP0.X = FSideHip.X - 6
        dpP0.Y = 0
        SeparatePieces(112, dpP0) 'Back
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(113, dpP0) 'Sback

    End Sub

End Module
