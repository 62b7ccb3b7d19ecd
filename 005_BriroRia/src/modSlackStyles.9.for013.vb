' modSlackStyles routines of modSlackStyles.9.vb that 013 also compile (linked).

Partial Module modSlackStyles

    Friend Sub PuzzleSlacksFront()
    '********************************************************************
    'Purpose: Draws the front of the slacks pattern
    '*********************************************************************
    Try

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' Calculate points for the pants shape
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackFrontPantLength(Ss, Inseam)
        GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        FMidSideHip.X = FSideHip.X
        FMidSideHip.Y = FSideHip.Y + 0.25
        ' The side seam knee point is reset to the same height used for the knee marks: knee depth
        ' below the side waist, raised by SsDrop.
        SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        ' Draw waist closure for the type of pants waistband
        Select Case udtStyle.LWaist
            Case 8   ' See if the user wants an elastic waist
                DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            Case 3, 10   ' this will make them the same as jeans
                DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
            Case Else
                Select Case udtStyle.NumFWaistDarts
                    Case 0
                        '-----  REV 12/18/2013  -  3.5" height added for seated figures.
                        If udtMeas.SeatedFigure And udtSetting.CfDrop > 0 Then
                            ' For a seated figure with a centre front drop, the waist becomes two
                            ' arcs meeting at its midpoint. Each arc's middle point lies 0.25
                            ' inward from its end, and the waist length is the sum of both arcs.
                            LocateMid(CfWaistPt, FSideWaist, dpP0)
                            dpP1.X = FSideWaist.X + 0.25
                            dpP1.Y = FSideWaist.Y
                            AddArcBP(FSideWaist, dpP1, dpP0)
                            gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                            dpP1.X = CfWaistPt.X - 0.25
                            dpP1.Y = CfWaistPt.Y
                            AddArcBP(CfWaistPt, dpP1, dpP0)
                            gdFWaistLength += LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                        Else
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                        End If
                        ' A faced waistband is drawn only for dartless fronts with waist style 11.
                        ' It is cut WaistbandWidth down both the side curve and the centre front.
                        If udtStyle.LWaist = 11 Then  '  currently puzzle slacks and pants are the only styles with faced waistbands
                            LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                            Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
                            DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
                        End If
                    Case 1
                        DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                    Case 2
                        DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                    Case 3
                        DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                End Select
        End Select

        ' Draw the appropriate side hip
        Select Case udtStyle.WaistFit
            ' Waist fit 3 gives a straight side from waist to hip. Closure 15 marks that edge
            ' instead of drawing it, because FrontSideButtonClosure draws the opening there.
            Case 3
                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(FSideWaist, FSideHip)
                    Case Else
                        AddLineBP(FSideWaist, FSideHip)
                End Select
            Case Else
                AddArcBP(FSideWaist, FMidSideHip, FSideHip)
        End Select

        ' Draw a button closure if necessary
        If udtStyle.LClosure = 15 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

        FilledRectangleMarking(FSideHip)         ' Set the hip mark

        'rev dec 2022 side hip mark
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(FSideHip, dpP1)

        dpP0.X = FSideHip.X + FGrain
        dpP0.Y = CfWaistPt.Y - 2
        dpP1.X = FSideHip.X + FGrain
        dpP1.Y = FSideHip.Y - 4
        DrawGrainline(dpP0, dpP1)

        AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
        LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

        ' Closure 9 marks the centre front line instead of drawing it, because CutOnFlyFront
        ' extends the fly from that same line.
        If udtStyle.LClosure = 9 Then
            DrawMarkings(CfWaistPt, FMidHip)
        Else
            AddLineBP(CfWaistPt, FMidHip)
        End If

        gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

        ' Draw a slash to show where to tuck-in the additional fabric
        ' -----  REV 12/18/2013  -  3.5" height added for seated figures.
        If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)

        DrawPuzzlePantsFrontSSInseam(FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam)

        ' Create Fly For Front
        If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

        ' Draw the seam allowances
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(110, colLSSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront, True)

        ' The label sits halfway across to the side hip, LFDartLength plus 1 below the centre
        ' front waist.
        dpP0.X = FSideHip.X / 2
        dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1) ' was 2
        gsPieceName = "Front"
        DrawStyleText(dpP0, 108)

        Select Case giGarmentType
            Case 5   ' Jumpsuit
                'make all of the main front pieces normal to 100 layer and separate
                Select Case udtStyle.ULength
                    Case 1  ' Mini
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 3) ' originally had crotch depth added but the return did not ?
                    Case 2  ' maxi
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case 3  ' Calf
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = -CfWaistPt.Y
                End Select
                SeparatePieces(108, dpP0)
                ' This runs after the separation, which selects the front by layer 108.
                ChangeJumpsuitLayers(108, 100)
                gdSloperYOffset = CfWaistPt.Y
            Case Else   ' seps will draw these below in any other case
                dpP0.X = 0
                dpP0.Y = 0
        End Select

        ' rev dec 2022
        dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
        SeparatePieces(109, dpP0)   ' Side Front
        dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
        SeparatePieces(110, dpP0)   ' Side Front Seam Allowance
        dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
        SeparatePieces(111, dpP0)   ' Center Front Seam Allowance


    Catch ex As Exception
        Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
        GeneralError(st, ex)
    End Try
    End Sub

    ''' <summary>
    ''' This Sub has no error handler, so any exception goes to its caller.
    ''' </summary>
    Friend Sub PuzzleSlacksBack()
    '********************************************************************
    'Purpose: Draws the back of the slacks pattern
    '*********************************************************************
    gActiveCAD.SetLayer(-1, 112)
    gActiveCAD.SetColor(-1, colLBack)

    ' Calculate points for the back pants shape
    GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

    SlackBackPantLength(Ss, Inseam)
    GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
    BMidSideHip.X = BSideHip.X
    BMidSideHip.Y = BSideHip.Y + 0.25
    ' This matches the front: the knee height is measured from the side waist with SsDrop added.
    SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

    ' Draw waist closure for the type of pants waistband
    Select Case udtStyle.LWaist
        Case 8   ' See if the user wants an elastic waist
            If udtStyle.WildCut Then
                DrawWildCutElasticPantBackDarts(FSideWaist, CbWaistPt)
            Else
                DrawElasticPantBackDarts(FSideWaist)
            End If
        Case 3, 10   ' this will make them the same as jeans
            DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
        Case Else
            Select Case udtStyle.NumBWaistDarts
                Case 1
                    If udtStyle.WildCut Then
                        DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                    Else
                        DrawOneBackPantDart()
                    End If
                Case 2
                    If udtStyle.WildCut Then
                        DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                    Else
                        DrawTwoBackPantDarts()
                    End If
                Case 3
                    If udtStyle.WildCut Then
                        DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                    Else
                        DrawThreeBackPantDarts(BSideWaist)
                    End If
            End Select
    End Select

    If udtStyle.WildCut Then
        If udtStyle.LClosure = 15 Then
            DrawMarkings(BSideWaist, BSideHip)
        Else
            AddLineBP(BSideWaist, BSideHip)
        End If
    Else
        If udtStyle.WaistFit = 3 Then
            If udtStyle.WaistFit = 3 Then
                If udtStyle.LClosure = 15 Then
                    DrawMarkings(BSideWaist, BSideHip)
                Else
                    AddLineBP(BSideWaist, BSideHip)
                End If
            End If
        Else
            AddArcBP(BSideWaist, BMidSideHip, BSideHip)
        End If
    End If

    ' Draw w a button closure if necessary
    If udtStyle.LClosure = 15 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

    FilledRectangleMarking(BSideHip)         ' Set the hip mark

    'rev dec 2022 side hip mark
    dpP1.X = BSideHip.X
    dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
    AddLineBP(BSideHip, dpP1)

    ' The back grain lies BGrain to the left of the side hip, mirroring the front, which is
    ' measured to the right.
    dpP0.X = BSideHip.X - BGrain
    dpP0.Y = CbWaistPt.Y - 2
    dpP1.X = BSideHip.X - BGrain
    dpP1.Y = BSideHip.Y - 4
    DrawGrainline(dpP0, dpP1)

    AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
    LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
    AddLineBP(BMidHip, CbWaistPt)

    ' Back crotch length is the straight centre back segment plus the crotch arc.
    gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

    DrawPuzzlePantsBackSSInseam(BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam)

    ' Draw the seam allowances
    If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(114, colLSSBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(115, colLCBack, True)

    ' The back label is placed from the body width, 4 below the centre back waist.
    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = CbWaistPt.Y - 4
    gsPieceName = "Back"
    DrawText(dpP0, 112)

    Select Case giGarmentType
        Case 5   ' Jumpsuit
            'make all of the main back pieces normal to 104 layer and separate
            Select Case udtStyle.ULength
                Case 1  ' Mini
                    dpP0.Y = -(CbWaistPt.Y + 3)
                Case 2  ' Maxi
                    dpP0.Y = -(CbWaistPt.Y + 7)
                Case 3  ' Calf
                    dpP0.Y = -(CbWaistPt.Y + 3)
                Case Else   ' normal length and anything else
                    dpP0.Y = -CbWaistPt.Y
            End Select
            ' In a jumpsuit the back is moved so its waist lands at 0, with the same length
            ' allowances as the front, and placed at gdBackXOffset.
            dpP0.X = gdBackXOffset
            SeparatePieces(112, dpP0)  ' Puzzle Slacks Back Pieces rev 2022 dec

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(113, dpP0)   ' Puzzle Slacks side Back

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(114, dpP0)   ' Puzzle Slacks side seam Back

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(115, dpP0)   ' Puzzle Slacks Center Back Seam

            ' This runs after all four back layers have been separated by their layer numbers.
            ChangeJumpsuitLayers(112, 104)  ' back pieces to 104 layer
        Case Else
            ' Outside a jumpsuit the back pieces are offset by the front side hip X and then
            ' stepped 4 down each.
            dpP0.X = FSideHip.X
            dpP0.Y = 0

            SeparatePieces(112, dpP0)   ' Puzzle Slacks Back Pieces rev 2022 dec

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(113, dpP0)   ' Puzzle Slacks side Back

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(114, dpP0)   ' Puzzle Slacks side seam Back

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(115, dpP0)   ' Puzzle Slacks Center Back Seam

    End Select

    End Sub

End Module
