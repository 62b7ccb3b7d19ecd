Partial Module modSlackStyles

    ' Slacks pattern
    ' Slacks pattern

    ' Pants/Slacks body
    ' Addition for Adult Size Puzzle Slacks

    '----- PANTS BLOCK AND SLACKS

    Friend Sub SailorPantFront()
    '********************************************************************
    'Purpose: Creates a sailor pant front
    '*********************************************************************
    Try

        ' Calculate points for the pants shape
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' Calculate points for the hem markings
        SlackFrontPantLength(Ss, Inseam)

        ' The knee points found here feed the knee marks and the side seam and inseam drawing
        ' further down.
        GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' Calculate some preliminary info
        RDart1.X = -udtSetting.FDartPosition
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -udtSetting.FDartPosition
        LDart1.Y = CfWaistPt.Y

        DartPt1.X = RDart1.X
        DartPt1.Y = CfWaistPt.Y - udtSetting.HipDepth

        ' Begin drawing the front pant piece as a separate pattern piece
        gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, FSideWaist)

        Dim FacingWid As Double = 2

        ' FRONT PANTS PIECE
        ' Draw a centre front dart for sailor style pant
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        FilledCircleMarking(DartPt1)

        ' The centre front facing edge sits FacingWid (2) to the left of the dart line.
        dpP0.X = RDart1.X - FacingWid
        dpP0.Y = RDart1.Y
        AddLineBP(dpP0, CfWaistPt)
        ' Captured now, before dpP0 is reused. It is passed to SailorWaistband at the end for
        ' waist styles 1 and 4.
        Dim CfFacingLn As Double = LINELENGTH(CfWaistPt, dpP0)

        dpP1.X = RDart1.X - FacingWid
        ' The facing edge stops 1 above the dart point, then angles in to it.
        dpP1.Y = DartPt1.Y + 1
        AddLineBP(dpP0, dpP1)
        AddLineBP(dpP1, DartPt1)

        ' FRONT PANTS LINE
        ' Create front crotch  line
        AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
        LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

        AddLineBP(CfWaistPt, FMidHip)
        ' Crotch length is the straight centre front segment plus the curved crotch arc.
        gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        ' Knee Marking
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP0.X = DartPt1.X
            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop  ' they did not have an Ss drop in vb6
            DrawKneeline(dpP0, InseamAtKnee)
            ' This sets the front part of the knee width. The side front adds its part at the
            ' second knee mark, so this line must run first.
            gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)
        End If

        'Grain Marking
        dpP0.X = FSideHip.X + (FGrain + 2)
        dpP0.Y = (CfWaistPt.Y - udtSetting.HipDepth)
        dpP1.X = FSideHip.X + (FGrain + 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FSideHip.X + (FGrain + 0.5)
        dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1) ' origianlly #.5
        gsPieceName = "Front"
        DrawStyleText(dpP0, 108)

        ' Side Front Piece
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        ' The shift stays in LDart1 for the rest of this Sub. The side front waist, WfSofarc and
        ' the yoke facing all start 0.5 right of the dart line.
        LDart1.X = LDart1.X + 0.5
        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = DartPt1.Y
        AddLineBP(LDart1, dpP0)
        AddLineBP(dpP0, DartPt1)

        FilledCircleMarking(DartPt1)

        AddLineBP(LDart1, FSideWaist)
        Dim WfSofarc As Double = LINELENGTH(LDart1, FSideWaist)

        dpP1.X = FSideHip.X
        ' A midpoint 0.25 below the side hip gives the waist-to-hip side seam a slight curve.
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)

        FilledRectangleMarking(FSideHip)
        ' side hip mark
        dpP1.X = FSideHip.X
        ' The hip mark runs 1 plus HipShape below the side hip.
        dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(FSideHip, dpP1)

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        ' Knee Marking
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP1.X = DartPt1.X
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop  ' they did not have an Ss drop in vb6
            DrawKneeline(SsAtKnee, dpP1)  ' In SailorSlacksFront they have knee at SS but none at dart1
            gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)    ' not correct measurement so just marking reasonably close
        End If

        'Grain Marking
        dpP0.X = FSideHip.X + (FGrain - 2)
        dpP0.Y = (CfWaistPt.Y - udtSetting.HipDepth)
        dpP1.X = FSideHip.X + (FGrain - 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        DrawPrincessPantsFrontSSInseam(DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
        End Select  ' hem line styles

        ' Piece name
        dpP0.X = FSideHip.X + 2
        dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1) ' original 1.5
        gsPieceName = "Side Front"
        DrawText(dpP0, 109)

        ' The side front is moved 4 left before the yoke facing is drawn over the same area.
        dpP0.X = -4
        dpP0.Y = 0
        SeparatePieces(109, dpP0)

        ' Yoke facing
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = DartPt1.Y
        AddLineBP(LDart1, dpP0)
        AddLineBP(dpP0, DartPt1)

        dpP0.X = DartPt1.X
        dpP0.Y = DartPt1.Y - 1
        AddLineBP(DartPt1, dpP0)

        FilledCircleMarking(DartPt1)

        dpP0.X = DartPt1.X
        dpP0.Y = DartPt1.Y - 1
        dpP1.X = DartPt1.X - udtSetting.FacingWidth
        dpP1.Y = DartPt1.Y - 1
        AddLineBP(dpP0, dpP1)

        If udtStyle.LWaist = 2 Then   ' Sailor method
            AddLineBP(LDart1, FSideWaist)
            ' Draw side front
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' LocatePtArc writes its result into FSideHip. From here on, FSideHip is the point
            ' FacingWidth along the side curve, not the hip, and the arc and lines below end at
            ' the facing's lower edge.
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            dpP0.X = DartPt1.X - udtSetting.FacingWidth
            dpP0.Y = FSideHip.Y
            dpP1.X = DartPt1.X - udtSetting.FacingWidth
            dpP1.Y = DartPt1.Y - 1
            AddLineBP(dpP0, dpP1)

            dpP0.X = DartPt1.X - udtSetting.FacingWidth
            dpP0.Y = FSideHip.Y
            AddLineBP(dpP0, FSideHip)
        Else
            dpP0.X = DartPt1.X - udtSetting.FacingWidth
            dpP0.Y = LDart1.Y
            AddLineBP(dpP0, LDart1)

            dpP0.X = DartPt1.X - udtSetting.FacingWidth
            dpP0.Y = LDart1.Y
            dpP1.X = DartPt1.X - udtSetting.FacingWidth
            dpP1.Y = DartPt1.Y - 1
            AddLineBP(dpP0, dpP1)
        End If

        dpP0.X = DartPt1.X - udtSetting.FacingWidth + 0.5
        dpP0.Y = CfWaistPt.Y - 1 ' was 1.5
        gsPieceName = "Side Front Facing"
        DrawText(dpP0, 131)

        ' CF Yoke facing
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        FilledCircleMarking(DartPt1)

        dpP0.X = RDart1.X - FacingWid
        dpP0.Y = RDart1.Y
        dpP1.X = RDart1.X - FacingWid
        dpP1.Y = DartPt1.Y + 1
        AddLineBP(dpP0, dpP1)
        AddLineBP(dpP1, DartPt1)

        If udtStyle.LWaist = 2 Then   ' Sailor method
            ' Draw CF facing
            dpP0.X = RDart1.X - FacingWid
            dpP0.Y = RDart1.Y
            AddLineBP(dpP0, CfWaistPt)

            ' Locate writes into FMidHip. From here on, FMidHip is the point FacingWidth down the
            ' centre front, not the mid hip.
            Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, FMidHip)
            AddLineBP(CfWaistPt, FMidHip)
            dpP0.X = RDart1.X + 1
            dpP0.Y = FMidHip.Y
            AddLineBP(FMidHip, dpP0)

            dpP0.X = RDart1.X + 1
            dpP0.Y = FMidHip.Y
            dpP1.X = RDart1.X + 1
            dpP1.Y = DartPt1.Y - 1
            AddLineBP(dpP0, dpP1)
        Else
            dpP0.X = RDart1.X - FacingWid
            dpP0.Y = RDart1.Y
            dpP1.X = RDart1.X + 1
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)

            dpP0.X = RDart1.X + 1
            dpP0.Y = CfWaistPt.Y
            dpP1.X = RDart1.X + 1
            dpP1.Y = DartPt1.Y - 1
            AddLineBP(dpP0, dpP1)
        End If

        LegLength = LINELENGTH(CfWaistPt, RDart1)
        dpP0.X = RDart1.X + 1
        dpP0.Y = DartPt1.Y - 1
        dpP1.X = RDart1.X
        dpP1.Y = DartPt1.Y - 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = RDart1.X
        dpP0.Y = DartPt1.Y
        dpP1.X = RDart1.X
        dpP1.Y = DartPt1.Y - 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = CfWaistPt.X - 3
        dpP0.Y = CfWaistPt.Y - 1 ' was 1.5
        gsPieceName = "Facing Front"
        DrawText(dpP0, 129)

        'Seams
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

        dpP0.X = 17
        dpP0.Y = 8
        SeparatePieces(131, dpP0)

        dpP0.X = 10
        dpP0.Y = 0
        SeparatePieces(129, dpP0)

        ' Only waist styles 1 and 4 get the separate sailor waistband. It is built from the centre
        ' front facing and side front waist lengths.
        Select Case udtStyle.LWaist
            Case 1, 4
                SailorWaistband(CfFacingLn, WfSofarc)
        End Select

    Catch ex As Exception
        ' The error report carries this method's name.
        Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
        GeneralError(st, ex)
    End Try
    End Sub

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
