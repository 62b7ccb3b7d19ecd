' Drafts the jeans front, the yoke-cut back and the separate back yoke on their own CAD layers
' (108, 112 and 132), all built from the shared pant dimensions held in module-level points.
' YokeJeansBack cuts the back at a yoke seam and stores BackYokePt, YokeSideWaist and the seam
' length gdYokeLength. It then calls JeansYoke, which reads those values to build the yoke, so the
' yoke cannot be drafted before the back. Each piece ends with optional seam allowances and a
' label, and the back and yoke are also moved apart with SeparatePieces. Measured lengths are kept
' in gd-prefixed module values.
Partial Module modSlackStyles


    ''' <summary>
    ''' Any exception is caught and reported through GeneralError with this method's name; whatever
    ''' was already drawn on layer 108 stays.
    ''' </summary>
    Friend Sub YokeJeans()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'AddArc
            dpP1.X = FSideHip.X
            ' The arc's middle point is offset 0.25 in Y from the side hip, so the seam from side
            ' waist to hip is curved rather than straight.
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            AddLineBP(FSideWaist, CfWaistPt)
            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)

            'Side Hip Cut To Lengthen
            dpP1.X = FSideHip.X
            ' The line runs 1 + HipShape from the side hip; with a HipShape of 0.5 it is 1.5 long.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            FilledRectangleMarking(FSideHip)

            ' The knee line is drawn only when the finished length passes the knee: with KneeDepth
            ' 22 and a crotch depth of 10, a finished length of 12 draws none and 13 draws it.
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            ' The grainline runs from hip level to 2 units beyond the side-seam end Ss in Y.
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'AddArc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' The curve length is kept for the front crotch-length total below.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            ' With a zipper, the centre front above the crotch curve comes from DrawMarkings
            ' instead of a plain line, and CutOnFlyFront later adds the fly.
            Select Case udtStyle.LClosure
                Case PantsClosures.Zipper
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' Front crotch length is the straight centre front plus the curve, for example 7 + 4.5
            ' = 11.5.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            Select Case udtStyle.PantsHemline
                Case PantsHem.Rolled
                    Select Case udtStyle.PantLegStyle
                        Case PantLegs.Tapered_Leg
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            dpP1.X = FCrotchExt - 3 / 4
                            dpP1.Y = FCrotchPt.Y - FCrotchExt
                            RolledCuff(dpP0, Ss, dpP1, Inseam)
                        Case PantLegs.Straight_Leg, PantLegs.Straight_Slim_Leg
                            'StraightLegRolledCuff
                            dpP0.X = FSideHip.X + FGrain + FHem / 2 - udtSetting.KneeCir
                            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            StraightLegRolledCuff(dpP0, Ss, Inseam)
                    End Select
                Case Else
                    DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End Select

            ' Seated figures get an extra tuck at the crotch.
            If udtMeas.SeatedFigure = True Then
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            If udtStyle.LClosure = PantsClosures.Zipper Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            'labels
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the front, this has no error handling; it also sets the yoke values and calls
    ''' JeansYoke at the end.
    ''' </summary>
    Friend Sub YokeJeansBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                         FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25

        ' YokeSideWaist is located on the side waist-to-hip arc using a distance of 1.5 from
        ' BSideWaist; the yoke seam meets the side seam there.
        LocatePtArc(BSideWaist, dpP1, BSideHip, 1.5, YokeSideWaist)

        LegLength = LINELENGTH(CbWaistPt, BMidHip)
        ' BackYokePt is a third of the way along the centre back: a 9-unit waist-to-mid-hip line
        ' puts it 3 from the waist.
        Locate(CbWaistPt, BMidHip, LegLength / 3, BackYokePt)


        'AddArc
        AddArcBP(BSideHip, dpP1, YokeSideWaist)

        AddLineBP(BackYokePt, YokeSideWaist)
        ' Saved so JeansYoke can give its yoke seam the same length.
        gdYokeLength = LINELENGTH(BackYokePt, YokeSideWaist)


        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        FilledRectangleMarking(BSideHip)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)


        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'AddArc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        ' The centre back is drawn only from mid-hip up to the yoke point, yet gdBCrotchLength
        ' below counts the full line from the waist.
        AddLineBP(BMidHip, BackYokePt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        Select Case udtStyle.PantsHemline
            Case PantsHem.Rolled
                Select Case udtStyle.PantLegStyle
                    Case PantLegs.Tapered_Leg
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = BCrotchPt.X
                        dpP1.Y = BCrotchPt.Y
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case PantLegs.Straight_Leg, PantLegs.Straight_Slim_Leg
                        'StraightLegRolledCuff
                        dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
                        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Case Else
                DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 7
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        ' This must stay last, because the yoke reuses BackYokePt, YokeSideWaist and gdYokeLength
        ' set above.
        JeansYoke()
    End Sub

    ''' <summary>
    ''' YokeSideWaist and BackYokePt are not passed to GetPantDimensions, so they keep the values
    ''' YokeJeansBack gave them.
    ''' </summary>
    Friend Sub JeansYoke()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                         FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        ' dAngle is the angle at DartPt1 between the two dart legs.
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)

        AddLineBP(CbWaistPt, BackYokePt)
        LegLength = LINELENGTH(DartPt1, BSideWaist)
        ' Each side point is passed to LinePt with its current distance from DartPt1 and the dart
        ' angle, and is overwritten with the result.
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
        LegLength = LINELENGTH(DartPt1, YokeSideWaist)
        LinePt(DartPt1, YokeSideWaist, LegLength, dAngle, YokeSideWaist)
        ' YokeSideWaist is placed gdYokeLength along the line from BackYokePt, so the yoke seam
        ' matches the back piece's seam length.
        Locate(BackYokePt, YokeSideWaist, gdYokeLength, YokeSideWaist)

        dpP0.X = CbWaistPt.X + 0.25
        ' The waist arc's middle point is 0.25 in X from the centre back, and its length is stored
        ' as gdBWaistLength.
        dpP0.Y = CbWaistPt.Y
        AddArcBP(CbWaistPt, dpP0, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)

        AddLineBP(BSideWaist, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)

        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If
        'labels
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Jeans Yoke"
        DrawText(dpP0, 132)

        dpP0.X = FSideHip.X
        ' The X matches the back's separation point, but the Y is 3 instead of 0.
        dpP0.Y = 3
        SeparatePieces(132, dpP0)

    End Sub

End Module
