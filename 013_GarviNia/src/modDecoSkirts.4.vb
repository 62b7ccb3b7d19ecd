' Drafts three decorative skirt patterns: a front and a back, each split into an upper and side
' piece plus three lower panels with stepped top edges, and a front with a stepped pleat edge.
' Each routine fills shared module-level points (CfWaistPt, FSideHip, the P*, P*R, P*L and
' P*Center scratch points) from GetSkirtDimensions and the hemline and dart helpers. It then adds
' lines and arcs piece by piece after a GetLayer call. A boundary shared by two pieces is drawn
' again in each of them. Seam allowances, labels and SeparatePieces run last, after the outlines
' exist, and scratch points are overwritten mid-routine, so the order of assignments matters.
Partial Module modDecoSkirts

    ''' <summary>
    ''' Builds the stepped-panel front. Layer 1 holds the piece bounded by the waist, the side seam,
    ''' the hem from P5 to the side, and the stepped edge. Layers 3, 7 and 5 hold the center, middle
    ''' and side lower panels. PanelStyle 2 rounds the steps into arcs, and every other value gives
    ''' straight steps.
    ''' </summary>
    Friend Sub DecoSteppedPanelSkirtFront()
        Try
            ' Fills the shared waist and hip points that every later step reads, so it runs first.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist,
                                  FDart, BDart)
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' FMidHip is offset 0.25 in Y from the side hip and is the middle point of the side
            ' waist-to-hip arc.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            ' Puts the side hem directly in line with the side hip at hem height, replacing both
            ' coordinates left by CalcFrontSkirtHemline.
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y
            dAngle = INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)
            Call CalcFrontFlaredSideseam(CfWaistPt, FSideWaist, FSideHip, FMidHip, FSideHem, FWaist, DartPt1, RDart1, LDart1)                             'Find front side waist flare
            ' The waist arc's middle point is fixed at X = -0.25 at waist height.
            dpP1.X = -0.25
            dpP1.Y = CfWaistPt.Y
            ' Marks the waist a quarter of its arc length from center front (P0), at its midpoint
            ' (P1), and a quarter from the side (P2). For example, an arc of 12 puts P0 at 3 and
            ' P2 at 9 along it.
            LegLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)                                                'Find Front Waistline
            Call LocatePtArc(CfWaistPt, dpP1, FSideWaist, LegLength / 4, P0)
            LocateMidArc(CfWaistPt, dpP1, FSideWaist, P1)
            Call LocatePtArc(FSideWaist, dpP1, CfWaistPt, LegLength / 4, P2)
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            ' Divides the hem the same way into P3, P4 and P5, which are the lower ends of the
            ' three panel seams.
            LegLength = LENGTHOFARC(CfHem, dpP1, FSideHem)                                                      'Find Front Hemline
            Call LocatePtArc(CfHem, dpP1, FSideHem, LegLength / 4, P3)
            LocateMidArc(CfHem, dpP1, FSideHem, P4)
            Call LocatePtArc(FSideHem, dpP1, CfHem, LegLength / 4, P5)
            ' P0R, P1R and P2R start on the center-front vertical, with 0.33, 0.67 and 1.0 of
            ' HipDepth subtracted from the waist Y. A HipDepth of 9 subtracts 2.97, 6.03 and 9.
            P0R.X = CfWaistPt.X
            P0R.Y = CfWaistPt.Y - (udtSetting.HipDepth * 0.33)
            P1R.X = CfWaistPt.X
            P1R.Y = CfWaistPt.Y - (udtSetting.HipDepth * 0.67)
            P2R.X = CfWaistPt.X
            P2R.Y = CfWaistPt.Y - udtSetting.HipDepth
            ' Splits the side waist-to-hip arc in thirds: P0L is a third from the waist end, P1L a
            ' third from the hip end, and P2L is the side hip itself. Each R/L pair then spans the
            ' skirt at one step level.
            LegLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)                                               'Find Front Hipline
            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, LegLength / 3, P0L)
            Call LocatePtArc(FSideHip, FMidHip, FSideWaist, LegLength / 3, P1L)
            P2L.X = FSideHip.X
            P2L.Y = FSideHip.Y
            ' FindInt takes two point pairs and writes its result into the last argument.
            ' P0Center, P1Center and P2Center come from each level's R/L pair and the matching
            ' waist-to-hem panel seam.
            FindInt(P0R, P0L, P0, P3, P0Center)
            FindInt(P1R, P1L, P1, P4, P1Center)
            ' Overwrites P1R with a point derived from the center panel seam P0Center–P3. This
            ' must follow the P1Center call, which still needs the original P1R.
            FindInt(P0Center, P3, P1R, P1L, P1R)
            FindInt(P2R, P2L, P2, P5, P2Center)
            ' Overwrites P2R in the same way from the middle seam P1Center–P4, after P2Center has
            ' used the original value.
            FindInt(P1Center, P4, P2R, P2L, P2R)
            GetLayer(iLayerNum, colLayerColor, 1)          'Draw Fold-Lines
            ' Levels P0R with P0Center so the first step segment has constant Y, and the seams
            ' from the waist stop at that height.
            P0R.Y = P0Center.Y
            Call SkirtYokeFrontSeams(CfWaistPt, P0R, iLayerNum, colLayerColor)
            Select Case udtStyle.PanelStyle
                Case 2
                    ' Style 2 replaces P0Center with a point 0.25 from P0R in X, used as an arc
                    ' middle point. Later style-2 code therefore reuses this point, not the
                    ' FindInt result.
                    P0Center.X = P0R.X - 0.25
                    P0Center.Y = P0R.Y
                    Call AddArcBP(P0R, P0Center, P1R)
                    ' P3Center and P4Center lie 0.25 from P1R and P2R toward the step corners and
                    ' shape the next two arcs.
                    Call Locate(P1R, P1Center, 0.25, P3Center)
                    Call AddArcBP(P1R, P3Center, P2R)
                    Call Locate(P2R, P2Center, 0.25, P4Center)
                    ' Moves P2Center along the line toward P5 by its own distance from P2R. The
                    ' new value is also used by the side panel outline, its grainline and its
                    ' label.
                    LegLength = LINELENGTH(P2R, P2Center)
                    Call Locate(P2Center, P5, LegLength, P2Center)
                    Call AddArcBP(P2Center, P4Center, P2R)
                    Call AddLineBP(P2Center, P5)
                Case Else
                    ' Straight steps chain P0R through P2Center with segments and finish at the
                    ' hem point P5.
                    Call AddLineBP(P0R, P0Center)
                    Call AddLineBP(P0Center, P1R)
                    Call AddLineBP(P1R, P1Center)
                    Call AddLineBP(P1Center, P2R)
                    Call AddLineBP(P2R, P2Center)
                    Call AddLineBP(P2Center, P5)
            End Select
            dpP1.X = -0.25
            dpP1.Y = CfWaistPt.Y                                          'Draw Skirt Side
            Call AddArcBP(CfWaistPt, dpP1, FSideWaist)
            ' The stored waist length uses the same three arc points as the quarter-point step
            ' above.
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
            Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            Call AddLineBP(FSideHip, FSideHem)
            FilledRectangleMarking(FSideHip)
            Call AddLineBP(P5, FSideHem)
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            ' The stored front hemline is the hem arc length plus gdFHemlineExt.
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt    'Find Front Hemline
            Call GetLayer(iLayerNum, colLayerColor, 3)  'Skirt Center Front
            ' The center panel repeats the first step, so its outline closes against the upper
            ' piece. In style 2 it reuses the arc through the replaced P0Center.
            Call SkirtYokeFrontSeams(P0R, CfHem, iLayerNum, colLayerColor)
            Select Case udtStyle.PanelStyle
                Case 2
                    Call AddArcBP(P0R, P0Center, P1R)
                    ' P1R lies on the P0Center–P3 seam, so P1R–P3 completes that seam below the
                    ' rounded step.
                    Call AddLineBP(P1R, P3)
                Case Else
                    Call AddLineBP(P0R, P0Center)
                    Call AddLineBP(P0Center, P3)
            End Select
            Call AddLineBP(CfHem, P3)
            Call GetLayer(iLayerNum, colLayerColor, 7)  'Skirt Center Middle
            ' The middle panel's left edge P1R–P3 is part of the center panel seam. Its right edge
            ' runs to P4 through P1Center for straight steps, or from P2R for style 2.
            Select Case udtStyle.PanelStyle
                Case 2
                    Call AddArcBP(P1R, P3Center, P2R)
                    Call AddLineBP(P1R, P3)
                    Call AddLineBP(P2R, P4)
                Case Else
                    Call AddLineBP(P1R, P1Center)
                    Call AddLineBP(P1Center, P4)
                    Call AddLineBP(P1R, P3)
            End Select
            Call AddLineBP(P3, P4)
            ' The grainline is vertical at the panel's step-corner X, from CfHem.Y + 8 to CfHem.Y
            ' + 2.
            dpP0.X = P1Center.X                                   'Draw Grain-line
            dpP0.Y = CfHem.Y + 8
            dpP1.X = dpP0.X
            dpP1.Y = CfHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            Call GetLayer(iLayerNum, colLayerColor, 5) 'Skirt Center Back
            ' The side panel is bounded by the last step, the middle seam from P2R to P4, and the
            ' hem from P4 to P5.
            Select Case udtStyle.PanelStyle
                Case 2
                    Call AddArcBP(P2Center, P4Center, P2R)
                    Call AddLineBP(P2Center, P5)
                    Call AddLineBP(P2R, P4)
                Case Else
                    Call AddLineBP(P2R, P2Center)
                    Call AddLineBP(P2Center, P5)
                    Call AddLineBP(P2R, P4)
            End Select
            Call AddLineBP(P4, P5)
            dpP0.X = P2Center.X                                   'Draw Grain-line
            dpP0.Y = CfHem.Y + 8
            dpP1.X = dpP0.X
            dpP1.Y = CfHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            '**********************************************************************************************
            '   ADD SEAMALLOWANCE MARKINGS
            '**********************************************************************************************
            If udtSetting.SeamAll > 0.0F Then AddSeams(108, colLFront, True)    'Front
            ' As with piece 108, allowances for pieces 111, 109 and 110 are added only when
            ' SeamAll is positive. Zero or a negative value leaves the outlines without them.
            If udtSetting.SeamAll > 0.0F Then AddSeams(111, colLCFront, True)   'Center Front
            If udtSetting.SeamAll > 0.0F Then AddSeams(109, colLSFront, True)   'Skirt Side
            If udtSetting.SeamAll > 0.0F Then AddSeams(110, colLSSFront, True)
            'Add Text
            dpP0.X = -4
            ' gsPieceName is set immediately before each text call. Panel labels sit 0.5 in X
            ' beside each panel's step point.
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = P1R.X + 0.5
            dpP0.Y = P1R.Y
            gsPieceName = "Center Front Panel"
            DrawText(dpP0, 111)
            dpP0.X = P2R.X + 0.5
            dpP0.Y = P2R.Y
            gsPieceName = "Middle Front Panel"
            DrawText(dpP0, 109)
            dpP0.X = P2Center.X + 0.5
            dpP0.Y = P2Center.Y - 1
            gsPieceName = "Side Front Panel"
            DrawText(dpP0, 110)
            ' Pieces 111, 109 and 110 receive X offsets of 16, 12 and 8, one distinct value each.
            dpP0.X = 16
            dpP0.Y = 0
            Call SeparatePieces(111, dpP0)
            dpP0.X = 12
            dpP0.Y = 0
            Call SeparatePieces(109, dpP0)
            dpP0.X = 8
            dpP0.Y = 0
            Call SeparatePieces(110, dpP0)
        Catch ex As Exception
            ' Reports the failure through GeneralError with this method's name and does not
            ' rethrow, so the caller continues. Shapes already added are not removed here.
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the stepped-panel front for the back. The ±0.25 offsets change sign, the layers are
    ''' 2, 4, 8 and 6, and the pieces are 112 to 115. With no Try block here, an exception goes to
    ''' the caller.
    ''' </summary>
    Friend Sub DecoSteppedPanelSkirtBack()

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist,
                              FDart, BDart)
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y
        ' Forces the dart point's Y to HipDepth below the center-back waist before the flared
        ' sideseam calculation receives it.
        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth
        dAngle = INCHtoRAD(BSideHip, BSideHem, udtSetting.HemFlare)                                       'Find back flare angle
        Call CalcBackFlaredSideseam(CbWaistPt, BSideWaist, BSideHip, BMidHip, BSideHem, BWaist, DartPt1, RDart1, LDart1)             'Find back side waist flare
        dpP1.X = CbWaistPt.X + 0.25                   'Find back Waistline
        dpP1.Y = CbWaistPt.Y
        LegLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)                                                'Find back Waistline
        Call LocatePtArc(CbWaistPt, dpP1, BSideWaist, LegLength / 4, P0)
        LocateMidArc(CbWaistPt, dpP1, BSideWaist, P1)
        Call LocatePtArc(BSideWaist, dpP1, CbWaistPt, LegLength / 4, P2)
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        LegLength = LENGTHOFARC(CbHem, dpP1, BSideHem)                                                      'Find back Hemline
        Call LocatePtArc(CbHem, dpP1, BSideHem, LegLength / 4, P3)
        LocateMidArc(CbHem, dpP1, BSideHem, P4)
        Call LocatePtArc(BSideHem, dpP1, CbHem, LegLength / 4, P5)
        P0R.X = CbWaistPt.X
        P0R.Y = CbWaistPt.Y - (udtSetting.HipDepth * 0.33)
        P1R.X = CbWaistPt.X
        P1R.Y = CbWaistPt.Y - (udtSetting.HipDepth * 0.67)
        P2R.X = CbWaistPt.X
        P2R.Y = CbWaistPt.Y - udtSetting.HipDepth
        LegLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHip)                                               'Find back Hipline
        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, LegLength / 3, P0L)
        Call LocatePtArc(BSideHip, BMidHip, BSideWaist, LegLength / 3, P1L)

        P2L.X = BSideHip.X
        P2L.Y = BSideHip.Y
        FindInt(P0R, P0L, P0, P3, P0Center)
        FindInt(P1R, P1L, P1, P4, P1Center)
        ' As on the front, P1R and P2R are overwritten only after P1Center and P2Center have been
        ' derived from their original values.
        FindInt(P0Center, P3, P1R, P1L, P1R)
        FindInt(P2R, P2L, P2, P5, P2Center)
        FindInt(P1Center, P4, P2R, P2L, P2R)
        GetLayer(iLayerNum, colLayerColor, 2)
        P0R.Y = P0Center.Y
        SkirtYokeBackSeams(CbWaistPt, P0R, iLayerNum, colLayerColor)             'Draw Skirt Center Back
        Select Case udtStyle.PanelStyle
            Case 2
                ' Back rounding offsets P0Center by +0.25 in X, the opposite sign from the front.
                P0Center.X = P0R.X + 0.25
                P0Center.Y = P0R.Y
                Call AddArcBP(P0R, P0Center, P1R)
                Call Locate(P1R, P1Center, 0.25, P3Center)
                Call AddArcBP(P1R, P3Center, P2R)
                Call Locate(P2R, P2Center, 0.25, P4Center)
                LegLength = LINELENGTH(P2R, P2Center)
                Call Locate(P2Center, P5, LegLength, P2Center)
                Call AddArcBP(P2Center, P4Center, P2R)
                Call AddLineBP(P2Center, P5)
            Case Else
                Call AddLineBP(P0R, P0Center)
                Call AddLineBP(P0Center, P1R)
                Call AddLineBP(P1R, P1Center)
                Call AddLineBP(P2R, P2Center)
                Call AddLineBP(P1Center, P2R)
                Call AddLineBP(P2Center, P5)
        End Select
        dpP1.X = CbWaistPt.X + 0.25                   'Draw Skirt Side
        dpP1.Y = CbWaistPt.Y
        AddArcBP(CbWaistPt, dpP1, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)
        Call AddArcBP(BSideWaist, BMidHip, BSideHip)
        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)
        AddLineBP(P5, BSideHem)
        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbHem.Y
        ' The stored back hemline is the arc length plus gdBHemlineExt.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt     'Find back Hemline
        GetLayer(iLayerNum, colLayerColor, 4)  'Draw Skirt Center Back Interlining
        SkirtYokeBackSeams(P0R, CbHem, iLayerNum, colLayerColor)
        Select Case udtStyle.PanelStyle
            Case 2
                Call AddArcBP(P0R, P0Center, P1R)
                Call AddLineBP(P1R, P3)
            Case Else
                Call AddLineBP(P0R, P0Center)
                Call AddLineBP(P0Center, P3)
        End Select
        Call AddLineBP(CbHem, P3)
        Call GetLayer(iLayerNum, colLayerColor, 8)  'Draw Skirt Center Back
        Select Case udtStyle.PanelStyle
            Case 2
                Call AddArcBP(P1R, P3Center, P2R)
                Call AddLineBP(P1R, P3)
                Call AddLineBP(P2R, P4)
            Case Else
                Call AddLineBP(P1R, P1Center)
                Call AddLineBP(P1Center, P4)
                Call AddLineBP(P1R, P3)
        End Select
        Call AddLineBP(P3, P4)
        dpP0.X = P1Center.X                                   'Draw Grain-line
        dpP0.Y = CfHem.Y + 8
        dpP1.X = dpP0.X
        dpP1.Y = CfHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)
        Call GetLayer(iLayerNum, colLayerColor, 6) 'Skirt Center Back
        Select Case udtStyle.PanelStyle
            Case 2
                Call AddArcBP(P2Center, P4Center, P2R)
                Call AddLineBP(P2Center, P5)
                Call AddLineBP(P2R, P4)
            Case Else
                Call AddLineBP(P2R, P2Center)
                Call AddLineBP(P2Center, P5)
                Call AddLineBP(P2R, P4)
        End Select
        Call AddLineBP(P4, P5)
        dpP0.X = P2Center.X                                   'Draw Grain-line
        dpP0.Y = CfHem.Y + 8
        dpP1.X = dpP0.X
        dpP1.Y = CfHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        '**********************************************************************************************
        'ADD SEAMALLOWANCE MARKINGS
        '**********************************************************************************************
        If udtSetting.SeamAll > 0.0F Then AddSeams(112, colLBack, True)    'Back
        If udtSetting.SeamAll > 0.0F Then AddSeams(115, colLCBack, True)   'Center Back
        If udtSetting.SeamAll > 0.0F Then AddSeams(113, colLSBack, True)   'Skirt Side
        If udtSetting.SeamAll > 0.0F Then AddSeams(114, colLSSBack, True)
        'Add Text
        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)
        dpP0.X = CbWaistPt.X + 0.5
        dpP0.Y = P0Center.Y - 1
        gsPieceName = "Center Back Panel"
        Call DrawText(dpP0, 115)
        dpP0.X = P1R.X + 0.5
        dpP0.Y = P1R.Y - 1
        gsPieceName = "Middle Back Panel"
        Call DrawText(dpP0, 113)
        dpP0.X = P1Center.X + 1
        dpP0.Y = P2Center.Y - 1
        gsPieceName = "Side Back Panel"
        Call DrawText(dpP0, 114)
        ' Back pieces 112, 115, 113 and 114 get X offsets of FSideHip.X minus 8, 20, 16 and 12.
        dpP0.X = FSideHip.X - 8
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)
        dpP0.X = FSideHip.X - 20
        dpP0.Y = 0
        Call SeparatePieces(115, dpP0)
        dpP0.X = FSideHip.X - 16
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)
        dpP0.X = FSideHip.X - 12
        dpP0.Y = 0
        Call SeparatePieces(114, dpP0)
    End Sub

    ''' <summary>
    ''' Builds a front split at the dart point into a side piece (layer 7) and a center piece (layer
    ''' 1). Both share an edge that drops from DartPt1 to yoke depth, steps by PleatWidth, and then
    ''' drops to the hem.
    ''' </summary>
    Friend Sub DecoSteepleSkirtFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)          'Draw Fold-Lines
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist,
                                  FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            CalcOneFrontSkirtXDartPoints(DartPt1, RDart1, FSideWaist)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' The yoke point is directly in line with DartPt1, with LYokeDepth subtracted from the
            ' waist Y.
            CfYokePt.X = DartPt1.X
            CfYokePt.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(RDart1, DartPt1)
            CircleMarking(DartPt1)
            ' The side waist arc's middle point is 0.25 in X from the side waist. gdFWaistLength
            ' therefore measures only RDart1 to the side, not the center piece's straight waist.
            dpP0.X = FSideWaist.X + 0.25
            dpP0.Y = FSideWaist.Y
            AddArcBP(RDart1, dpP0, FSideWaist)
            gdFWaistLength = LENGTHOFARC(RDart1, dpP0, FSideWaist)
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, FMidHip, FSideHip)
            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)
            AddLineBP(DartPt1, CfYokePt)
            ' The step reduces X by PleatWidth. For example, DartPt1.X of 4 with PleatWidth 1.5
            ' puts the step end and FCenterHem at X 2.5.
            dpP1.X = CfYokePt.X - udtSetting.PleatWidth
            dpP1.Y = CfYokePt.Y
            AddLineBP(CfYokePt, dpP1)
            RectangleMarking(dpP1)
            FCenterHem.X = DartPt1.X - udtSetting.PleatWidth
            FCenterHem.Y = FSideHem.Y
            AddLineBP(dpP1, FCenterHem)
            DrawHemline(FCenterHem, FSideHem)
            ' The center piece redraws the same step. FCenterHem is recomputed from CfYokePt.X,
            ' which equals DartPt1.X, so it lands on the same point.
            GetLayer(iLayerNum, colLayerColor, 1)
            AddLineBP(CfWaistPt, DartPt1)
            CircleMarking(DartPt1)
            AddLineBP(DartPt1, CfYokePt)
            dpP1.X = CfYokePt.X - udtSetting.PleatWidth
            dpP1.Y = CfYokePt.Y
            AddLineBP(CfYokePt, dpP1)
            RectangleMarking(dpP1)
            FCenterHem.X = CfYokePt.X - udtSetting.PleatWidth
            FCenterHem.Y = FSideHem.Y
            AddLineBP(dpP1, FCenterHem)
            DrawHemline(CfHem, FCenterHem)
            ' The horizontal center seam reference adds SeamAll to the waist Y. Like the other
            ' allowances, it is drawn only when SeamAll is positive.
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
            If udtSetting.SeamAll > 0.0F Then DrawHorzCenterSeams(dpP0, udtSetting.SeamAll, False, 1)
            If udtSetting.SeamAll > 0.0F Then AddSeams(108, colLFront, True)    'Front
            If udtSetting.SeamAll > 0.0F Then AddSeams(109, colLSFront, True)   'Skirt Side
            If udtSetting.SeamAll > 0.0F Then DrawStraightPrincessFrontHemline(CfHem, FSideHem, FCenterHem)
            dpP0.X = -2.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)
            ' Only piece 108 is passed to SeparatePieces, with an X offset of 4; piece 109 gets no
            ' such call here.
            dpP0.X = 4
            dpP0.Y = 0
            Call SeparatePieces(108, dpP0)
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        End Try
    End Sub

End Module
