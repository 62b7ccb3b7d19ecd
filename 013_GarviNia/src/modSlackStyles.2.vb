Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

Partial Module modSlackStyles

    '******************************************************************************
    '******** PLEATED SLACKS FRONT ************************************************
    '******************************************************************************

    Friend Sub PleatedSlacksFront()

        'Works with:
        '  VerticalSlacksFront()
        '  SlackStyle()
        '  Not currently used
        'AAMA tested 050496

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Get Dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' Get Dart Points
            CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            ' Calculate Pant Length
            SlackFrontPantLength(Ss, Inseam)
            ' Get Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Draw Front Waist Length
            gdFWaistLength = FWaist
            '  Cut Waist
            Dim P As New Point2d
            ' P keeps the side hip as it is before the pleat rotation below moves FSideHip.
            ' DrawPleatedPantsFrontSSInseam gets both the unrotated P and the rotated FSideHip.
            P.X = FSideHip.X
            P.Y = FSideHip.Y
            ' The knee line is drawn only when the finished length reaches below knee depth less
            ' crotch depth. Otherwise gdFKneeWidth is not set here.
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                ' Draw Knee Line
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw Front Grain Line
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            ' The grain line runs from side hip level down to 2 above the side seam hem point. Y
            ' decreases toward the hem.
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' Front Pleat
            Dim Len As Double = LINELENGTH(RDart1, LDart1)
            ' The pivot sits directly below the first pleat point, at hem level. The swing angle
            ' comes from the width the pleat must add beyond the existing dart, PleatWidth - Len.
            ' For example, a 1.5 pleat over a 0.5 dart opens a further 1.0.
            DartPoint.X = DartPt1.X
            DartPoint.Y = Ss.Y
            DartAngle = INCHtoRAD(DartPt1, DartPoint, udtSetting.PleatWidth - Len)
            LegLength = LINELENGTH(DartPoint, LDart1)
            ' LDart1 is overwritten in place with its rotated position. Every later use, including
            ' the waist lines and the line between pleats, sees the swung point. DartPt1 stays
            ' put, and its rotated copy goes to dpDPt1Last.
            LinePt(DartPoint, LDart1, LegLength, DartAngle, LDart1)
            LegLength = LINELENGTH(DartPoint, DartPt1)
            Dim dpDPt1Last As Point2d
            LinePt(DartPoint, DartPt1, LegLength, DartAngle, dpDPt1Last)
            Dim dpDPt2Last As Point2d
            Dim dpDPt2Last2 As Point2d
            ' The second pleat pivots below DartPt2. Its inner leg turns by one angle and its
            ' outer leg by twice that, because the outer side carries both pleat spreads.
            If udtStyle.NumFWaistDarts = 2 Then
                DartPoint.X = DartPt2.X
                DartPoint.Y = Ss.Y
                LegLength = LINELENGTH(DartPoint, RDart2)
                LinePt(DartPoint, RDart2, LegLength, DartAngle, RDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2)
                LinePt(DartPoint, DartPt2, LegLength, DartAngle, dpDPt2Last)
                LegLength = LINELENGTH(DartPoint, LDart2)
                LinePt(DartPoint, LDart2, LegLength, (DartAngle * 2), LDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2)
                LinePt(DartPoint, DartPt2, LegLength, (DartAngle * 2), dpDPt2Last2)
            End If

            ' Side Waist Adjustment
            LegLength = LINELENGTH(DartPoint, FSideWaist)
            LinePt(DartPoint, FSideWaist, LegLength, (DartAngle * udtStyle.NumFWaistDarts), FSideWaist)
            ' Side Waist Control Point
            dpP0.X = FSideHip.X
            ' The control point sits 1/4 above the side hip and is turned by the same angle. This
            ' keeps the waist-to-hip arc the same shape after rotation.
            dpP0.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP0)
            Dim dpSWCP As Point2d
            LinePt(DartPoint, dpP0, LegLength, (DartAngle * udtStyle.NumFWaistDarts), dpSWCP)
            ' Side Hip Adjustment
            LegLength = LINELENGTH(DartPoint, FSideHip)
            ' The side hip is rotated last, after its unrotated copy was saved in P and used for
            ' the control point.
            LinePt(DartPoint, FSideHip, LegLength, (DartAngle * udtStyle.NumFWaistDarts), FSideHip)
            'Front Waist Line
            AddLineBP(CfWaistPt, RDart1)
            ' Front Pleat
            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, dpDPt1Last)
            ' Set P0 between RDart1 and LDart1
            P0 = LocateMid1(RDart1, LDart1)
            ' The pleat top is raised 1/8 above the midpoint of the opening, so the two waist legs
            ' meet in a slight peak that folds flat.
            P0.Y = P0.Y + 0.125
            AddLineBP(RDart1, P0)
            AddLineBP(LDart1, P0)
            ' Set P1 midpoint between DartPt1 and dpDPt1Last

            LocateMid(DartPt1, dpDPt1Last, P1)
            'Draw Pleat Line
            DrawDartLeg(P0, P1)

            If udtStyle.NumFWaistDarts = 2 Then
                'Front Waist Dart 2
                DrawDartLeg(RDart2, dpDPt2Last)
                DrawDartLeg(LDart2, dpDPt2Last2)
                ' Set P0 midpoint between RDart2 and LDart2
                LocateMid(RDart2, LDart2, P0)
                P0.Y = P0.Y + 0.125
                AddLineBP(RDart2, P0)
                AddLineBP(LDart2, P0)
                ' Set P1 midpoint between dpDPt2Last and dpDPt2Last2
                LocateMid(dpDPt2Last, dpDPt2Last2, P1)
                ' Draw Pleat Line
                DrawDartLeg(P0, P1)
                'Line between Darts
                AddLineBP(LDart1, RDart2)
            End If
            ' Line to Adj Side Waist
            If udtStyle.NumFWaistDarts = 2 Then
                ' The waist line ends at the outer leg of the last pleat, which depends on whether
                ' one or two pleats were drawn.
                AddLineBP(LDart2, FSideWaist)
            Else

                AddLineBP(LDart1, FSideWaist)
            End If
            ' Arc to Side Hip
            AddArcBP(FSideWaist, dpSWCP, FSideHip)
            'Line to Bottom of RectanglePoint - seated front thigh
            dpP1.X = FSideHip.X
            ' The side seam drops 1 + HipShape below the side hip. For example, HipShape 0.5 gives
            ' 1.5.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            ' Draw Pocket Marking
            FilledRectangleMarking(FSideHip)
            ' Arc to Crotch Corner
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' Gets Arc length for display later .
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            ' Front Crotch Length excluding WB and fly facing
            Select Case udtStyle.LClosure
                ' With closure 9 the center front is drawn as markings rather than a cut line.
                ' CutOnFlyFront later builds on the same two points.
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            ' Front crotch length is the straight center front from waist to mid hip plus the
            ' crotch arc. It is kept for later display.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            If udtMeas.SeatedFigure = True Then DrawPantsCrotchTuck(FMidHip, FSideHip)

            DrawPleatedPantsFrontSSInseam(P, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' Here cuffs are chosen by the text setting "Cuffs". The other routines test
            ' udtStyle.PantsHemline = 5.
            If udtStyleText.PantsHemline = "Cuffs" Then
                Select Case udtStyle.PantLegStyle
                    Case 2 ' Rolled Legs
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        ' The knee-level point is offset by grain, half hem and KneeCir. For
                        ' example, side hip X 10, grain 3, hem 8 and KneeCir 1 give 18. It lies
                        ' KneeDepth below the side waist, raised by SsDrop.
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select

            Else
                'Not Cuffs
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If
            'end of decision tree for different closures in pleated slacks.
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If
            
            ' Add Seams
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            'Puts a style text in piece
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
           
            DrawStyleText(dpP0, 108)
            Exit Sub
        Catch ex As Exception
            ' Any exception goes to GeneralError with this method's name and is not rethrown, so
            ' the caller carries on.
            Dim sMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethod, ex)
        End Try

    End Sub

    '******************************************************************************
    '******** HIP HUGGERS *********************************************************
    '******************************************************************************

    Friend Sub HipHuggers()

        'Works with:
        '  Not used
        'AAMA tested 20050518

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Get Dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' Calculate Pant Length
            SlackFrontPantLength(Ss, Inseam)
            ' Get Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Draw Front Waist Length

            dpP1.X = FSideHip.X
            ' The side waist-to-hip arc bulges through a point 1/4 above the side hip.
            dpP1.Y = (FSideHip.Y + 1 / 4)
            AddArcBP(FSideWaist, dpP1, FSideHip)
            'Line FSideWaist to Center Front
            AddLineBP(FSideWaist, CfWaistPt)
            ' Waist length is the straight line from side waist to center front. No pleats or
            ' darts are taken out.
            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)
            'Line to Bottom of RectanglePoint - seated front thigh
            dpP1.X = FSideHip.X
            dpP1.Y = (FSideHip.Y - (1 + udtSetting.HipShape))
            AddLineBP(FSideHip, dpP1)
            ' Draw Pocket Marking
            FilledRectangleMarking(FSideHip)

            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                ' Draw Knee Line
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw Front Grain Line
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' Arc to Crotch Corner
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' Gets Arc length for display later .
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            ' Front Crotch Length excluding WB and fly facing
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' With closure 21 the side buttoning is added using the waist and hip points before
            ' the leg is drawn.
            If udtStyle.LClosure = 21 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle

                    Case 2 ' Rolled Legs
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select

            Else
                'Not Cuffs
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If
            'end of decision tree for different closures in pleated slacks.
            If udtMeas.SeatedFigure = True Then DrawPantsCrotchTuck(FMidHip, FSideHip)

            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            ' Add Seams
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            'Puts a style text in piece
            dpP0.X = FSideHip.X / 2
            ' The label sits 5 below the waist here, compared with 4 on the other fronts.
            dpP0.Y = CfWaistPt.Y - 5
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            Exit Sub

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' This routine has no Try block, so an exception goes to the caller instead of GeneralError.
    ''' </summary>
    Friend Sub HipHuggersBack()
        '*********************************************************************************************
        '******** HIP HUGGER Back ***********************************************************
        '*********************************************************************************************
        'Works with
        '  Not Currently used
        ' *   No WB, Facing and Fusible
        gActiveCAD.SetLayer(-1, 112)
        ' The back is drawn on layer 112 in the back color. Seams and text below use the same
        ' layer.
        gActiveCAD.SetColor(-1, colLBack)

        ' Get Dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' Calculate Pant Length
        SlackBackPantLength(Ss, Inseam)
        ' Get Knee Line
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        'Draw Back Waist Length
        dpP1.X = (BSideHip.X)
        dpP1.Y = (BSideHip.Y + 1 / 4)
        AddArcBP(BSideWaist, dpP1, BSideHip)
        AddLineBP(BSideWaist, CbWaistPt)
        gdBWaistLength = LINELENGTH(BSideWaist, CbWaistPt)

        ' Draw Pocket Marking
        FilledRectangleMarking(BSideHip)

        'Line to Bottom of RectanglePoint - seated front thigh
        dpP1.X = (BSideHip.X)
        dpP1.Y = (BSideHip.Y - (1 + udtSetting.HipShape))
        AddLineBP(BSideHip, dpP1)

        ' Draw Back Grainline
        dpP0.X = (BSideHip.X - BGrain)
        ' Back grain is measured toward negative X from the side hip, because the back lies on the
        ' other side of the side seam.
        dpP0.Y = (BSideHip.Y)
        dpP1.X = (BSideHip.X - BGrain)
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        'Opt KneeLine
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'Back Crotch: from midhip arc to CrotchPt to insideLeg
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtStyle.LClosure = 21 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        If udtStyle.PantsHemline = 5 Then
            Select Case udtStyle.PantLegStyle
                Case 2 ' Rolled Legs
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    ' The back rolled cuff takes the crotch point directly rather than an offset
                    ' point.
                    RolledCuff(dpP0, Ss, BCrotchPt, Inseam)
                Case 1, 4
                    ' On the back the hem and KneeCir offsets have opposite signs to the front,
                    ' because X runs the other way.
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select

        Else
            'Not Cuffs
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If
        'end of decision tree for different closures in pleated slacks.
        ' Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        'Puts a style text in piece
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 112)
        ' Clear the Back Layer for Less Confusion
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    '******************************************************************************
    '******** PULL-ON PANTS *******************************************************
    '******************************************************************************

    Friend Sub PullOnPantsFront()

        'Works with:
        '  VerticalSlacksFront()
        '  SlackStyle()
        '  Not currently used
        'AAMA tested 050496

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Get Dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' Calculate Pant Length
            SlackFrontPantLength(Ss, Inseam)
            ' Get Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Correct for Rounding
            FSideWaist.X = (FSideHip.X)
            ' Draw Front Waist Length
            'Line Center Front to FSideWaist
            If Math.Round(CfWaistPt.Y, 3) = Math.Round(FSideWaist.Y, 3) Then
                ' The waist starts at X = 0, not at CfWaistPt.X.
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                AddLineBP(dpP0, FSideWaist)
                gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            Else
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                ' The arc's control point is 3 toward negative X and 0.01 below the waist, so the
                ' curve leaves center front almost level.
                dpP1.X = -3
                dpP1.Y = CfWaistPt.Y - 0.01
                AddArcBP(dpP0, dpP1, FSideWaist)
                gdFWaistLength = LENGTHOFARC(dpP0, dpP1, FSideWaist)
            End If

            ' With closure 21 the side from waist to hip is drawn as markings instead of a cut
            ' line.
            Select Case udtStyle.LClosure
                'V-Style waistline for placket
                Case 21
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    'Line FSideWaist to FSideHip
                    AddLineBP(FSideWaist, FSideHip)
            End Select

            'Line to Bottom of RectanglePoint - seated front thigh
            dpP1.X = (FSideHip.X)
            dpP1.Y = (FSideHip.Y - (1 + udtSetting.HipShape))
            AddLineBP(FSideHip, dpP1)
            ' Draw Pocket Marking
            FilledRectangleMarking(FSideHip)
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                ' Draw Knee Line
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw Front Grain Line
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            ' Arc to Crotch Corner
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' Gets Arc length for display later .
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' Front Crotch Length excluding WB and fly facing
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength


            If udtStyle.LClosure = 21 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            'new calls
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle

                    Case 2 ' Rolled Legs
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select

            Else
                'Not Cuffs
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If
            'end of decision tree for different closures in pleated slacks.

            If udtMeas.SeatedFigure = True Then DrawPantsCrotchTuck(FMidHip, FSideHip)

            ' For a seated figure a front hip dart is added as well as the crotch tuck.
            If udtMeas.SeatedFigure = True Then DrawFrontHipDart(FSideWaist, FSideHip)
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If
            ' Add Seams
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            'Puts a style text in piece
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            Exit Sub
        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethod, ex)
        End Try

    End Sub

End Module
