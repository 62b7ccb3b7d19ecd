' Drafts the pattern pieces for several inset-pleat skirt styles. Each routine first fills the
' module-level points for the current garment type from the skirt-dimension helpers. It then draws
' lines, arcs, hemlines, markings, seam allowances and labels: layers 108 and 109 use the front
' colours and layers 112 and 113 the back colours. SeparatePieces then moves the finished pieces
' apart. Routines pass data to each other only through shared module variables, so call order
' matters. The side front routine must run before the side back routine, because it sets DartPt1,
' dPanelHeight and FInsetLength; the side back routine then calls SideseamInsetPanel, and
' InsetPleatsSkirtBack ends by calling BackInsetPanel.
Option Strict Off
Option Explicit On

Imports CadEngineX.LIB_Forms
Imports CadEngineX.LIB_Constants
Imports CadEngineX.LIB_Enumerators

Partial Module modSkirtStyles


    ''' <summary>
    ''' Draws the front piece for the side-seam inset style. The waist runs full width to the side,
    ''' but below dPanelHeight the side is cut back to DartPt1.X, leaving a rectangular notch. The
    ''' values set here (DartPt1, dPanelHeight, FInsetLength) are read later by
    ''' ElasticInsetPleatsSkirtSideBack and SideseamInsetPanel.
    ''' </summary>
    Friend Sub ElasticInsetPleatsSkirtSideFront()

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' The two helpers take their arguments in different orders, so each list must follow
            ' its own helper's signature. If the garment type matches neither case, the points
            ' keep whatever values they last held.
            Select Case giGarmentType

                Case enumGarmentType.classicskirts

                    modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, _
                                                          BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

                Case enumGarmentType.Dress

                    modCalcSkirtDarts.GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, _
                                                                BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)

            End Select


            modSkirtHemlineShapes.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Gives the side waist the hip's X, so the side line from the panel top to the waist
            ' is vertical.
            FSideWaist.X = FSideHip.X
            ' Places the inner edge of the notch; for example FCwd 3 and FDart 1 give DartPt1.X =
            ' -4.
            DartPt1.X = -(FCwd + FDart)
            dPanelHeight = udtSetting.KickPleatHeight
            ' Caps the panel height at the side hip's Y; for example a KickPleatHeight of 12 with
            ' FSideHip.Y of 9 gives 9, so the notch never rises above the hip point.
            If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y

            AddLineBP(CfWaistPt, FSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            '**************************************
            'Pleated Panel 
            '******************************************
            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            ' The side line runs only from the panel top up to the waist, because the area below
            ' belongs to the notch.
            AddLineBP(dpP0, FSideWaist)
            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = dPanelHeight
            AddLineBP(dpP0, dpP1)


            ' FInsetLength is the notch width along the panel top, from the side hip X to
            ' DartPt1.X. The back routine uses it to offset its piece, and SideseamInsetPanel adds
            ' it into the panel width.
            FInsetLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = DartPt1.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' Moves the hem's side end to the notch edge, so gdHemLength measures only from
            ' DartPt1.X to the centre-front hem.
            FSideHem.X = DartPt1.X
            FSideHem.Y = 0
            DrawHemline(FSideHem, CfHem)
            gdHemLength = LINELENGTH(FSideHem, CfHem)

            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(0)
            End If

            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemline(FSideHem)

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)


        Catch ex As Exception

            ' Reports the failure under this method's name, so a drawing error ends this routine
            ' without stopping the caller.
            Dim st As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)


        End Try


    End Sub


    ''' <summary>
    ''' Draws the back piece for the side-seam inset style in the same shape as the front. There is
    ''' no Try, so exceptions reach the caller. dPanelHeight is read as it stands, not recomputed,
    ''' which makes this routine depend on ElasticInsetPleatsSkirtSideFront having run first.
    ''' </summary>
    Friend Sub ElasticInsetPleatsSkirtSideBack()


        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType

            Case enumGarmentType.classicskirts

                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip,
                                                      BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            Case enumGarmentType.Dress

                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip,
                                                            BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)

        End Select

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        ' Notch edge measured in from -gdBodyWidth; for example gdBodyWidth 20, BCwd 3 and BDart 1
        ' give -(20 - 3.5) = -16.5.
        BDartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
        BSideWaist.X = BSideHip.X
        AddLineBP(CbWaistPt, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        '******************************************
        'Pleated Panel 
        '******************************************
        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        AddLineBP(BSideWaist, dpP0)
        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        AddLineBP(dpP0, dpP1)


        ' BInsetLength is the back notch width and becomes the back share of the pleated panel
        ' width.
        BInsetLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        BSideHem.X = BDartPt1.X
        BSideHem.Y = 0
        DrawHemline(CbHem, BSideHem)
        ' The stored back hem length includes the extension gdBHemlineExt.
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            DrawStraightBackHemline(BSideHem)
            AddSeams(112, colLBack, True)
        End If

        ' Only the zipCenterBack closure can draw the back kick pleat, and only when BKickPleat is
        ' set; every other closure skips it.
        Select Case udtStyle.LClosure


            Case enumSkirtVentClosure.zipCenterBack


                If udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If

        End Select


        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4


        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' Offsets the back piece by FInsetLength plus five pleat widths; for example 4 + 5 × 2
        ' moves it to X = -14.
        dpP0.X = -(FInsetLength + (5 * udtSetting.PleatWidth))
        dpP0.Y = 0

        SeparatePieces(112, dpP0)
        ' Runs only after both FInsetLength and BInsetLength exist, because the panel width is
        ' built from both.
        SideseamInsetPanel()

    End Sub


    ''' <summary>
    ''' Draws one rectangular pleated panel that fills both notches. Its right edge sits at
    ''' DartPt1.X and it extends left by the total width, with five pleats each drawn as a centre
    ''' line and two legs. It overwrites BDartPt1 with the panel's left edge.
    ''' </summary>
    Friend Sub SideseamInsetPanel()

        Dim dPanelWidth As Double
        Dim nPleatQty As Integer
        Dim dPleatWidth As Double
        Dim RHemPanel As modStructures.Point2d
        Dim dFPanelWidth As Double
        Dim dBPanelWidth As Double

        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)


        ' Repeats the front routine's height cap so the panel top matches the notch top.
        dPanelHeight = udtSetting.KickPleatHeight
        If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y

        nPleatQty = 5
        dPleatWidth = udtSetting.PleatWidth
        ' For example FInsetLength 4, BInsetLength 5 and PleatWidth 2 give 4 + 5 + 10 = 19.
        dPanelWidth = FInsetLength + BInsetLength + (nPleatQty * dPleatWidth)


        ' Each side receives half of the total pleat allowance; with the numbers above the front
        ' share is 4 + 5 = 9 and the back share is 5 + 5 = 10.
        dFPanelWidth = FInsetLength + (nPleatQty * dPleatWidth / 2)
        dBPanelWidth = BInsetLength + (nPleatQty * dPleatWidth / 2)

        ' RHemPanel is the centre pleat and sits one front share left of DartPt1.X; for example
        ' DartPt1.X -8 puts it at -17.
        RHemPanel.X = DartPt1.X - dFPanelWidth
        RHemPanel.Y = dPanelHeight

        ' BDartPt1 is reused as the panel's left edge; with the numbers above it is -8 - 19 = -27.
        BDartPt1.X = DartPt1.X - dPanelWidth

        dpP0.X = DartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = DartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        AddLineBP(dpP0, dpP1)


        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = DartPt1.X
        dpP0.Y = 0
        dpP1.X = BDartPt1.X
        dpP1.Y = 0

        DrawHemline(dpP0, dpP1)

        ' gdFHemline is the panel hem (full panel width) plus gdFHemlineExt.
        gdFHemline = LINELENGTH(dpP0, dpP1) + gdFHemlineExt

        dpP1.X = RHemPanel.X
        dpP1.Y = 0
        ' Centre pleat: a centre line plus legs half a pleat width on each side.
        DrawPleatCenter(RHemPanel, dpP1)

        dpP0.X = RHemPanel.X + dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X + dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = RHemPanel.X - dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X - dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)


        dpP0.X = DartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X
        dpP1.Y = dPanelHeight

        ' This distance from DartPt1.X to RHemPanel.X equals the front share, and the two
        ' front-side pleats sit at one third and two thirds of it; for example 9 gives -14 and
        ' -11.
        LegLength = LINELENGTH(dpP0, dpP1)


        dpP0.X = RHemPanel.X + LegLength / 3
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X + LegLength / 3
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = RHemPanel.X + LegLength / 3 - dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X + LegLength / 3 - dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = RHemPanel.X + LegLength / 3 + dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X + LegLength / 3 + dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)


        dpP0.X = RHemPanel.X + LegLength / 3 * 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X + LegLength / 3 * 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = RHemPanel.X + LegLength / 3 * 2 - dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X + LegLength / 3 * 2 - dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = RHemPanel.X + LegLength / 3 * 2 + dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X + LegLength / 3 * 2 + dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        '=========================================================
        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X
        dpP1.Y = dPanelHeight
        ' Now measured from the left edge, LegLength equals the back share. The two back-side
        ' pleats go at thirds to the left of the centre; for example 10 gives about -20.33 and
        ' -23.67.
        LegLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = RHemPanel.X - LegLength / 3
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X - LegLength / 3
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = RHemPanel.X - LegLength / 3 - dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X - LegLength / 3 - dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = RHemPanel.X - LegLength / 3 + dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X - LegLength / 3 + dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)


        dpP0.X = RHemPanel.X - LegLength / 3 * 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X - LegLength / 3 * 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = RHemPanel.X - LegLength / 3 * 2 - dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X - LegLength / 3 * 2 - dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = RHemPanel.X - LegLength / 3 * 2 + dPleatWidth / 2
        dpP0.Y = dPanelHeight
        dpP1.X = RHemPanel.X - LegLength / 3 * 2 + dPleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        ' Hem allowance box: both side edges move outward by SeamAll, drop by HemWidth below the
        ' hem, and a bottom line joins them.
        If udtSetting.SeamAll > 0 Then

            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = 0
            dpP1.X = DartPt1.X + udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BDartPt1.X - udtSetting.SeamAll
            dpP0.Y = 0
            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = -udtSetting.HemWidth
            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            AddSeams(109, colLSFront, False)

        End If


        dpP0.X = DartPt1.X - 3
        dpP0.Y = dPanelHeight - 2

        gsPieceName = "Pleated Panel"
        DrawText(dpP0, 109)

        dpP0.X = -4
        dpP0.Y = -2

        ' Moves the panel by (-4, -2) once it is labelled.
        SeparatePieces(109, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a front split along one dart line. The front piece on layer 108 runs from centre
    ''' front to DartPt1.X, and the side front on layer 109 runs from DartPt1.X to the side. Both
    ''' pieces draw the same vertical line from DartPt1 down to the hem.
    ''' </summary>
    Friend Sub InsetPleatsSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType

                Case enumGarmentType.classicskirts

                    modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip,
                                                            BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

                Case enumGarmentType.Dress

                    modCalcSkirtDarts.GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip,
                                                                    BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)

            End Select

            ' Usage below puts RDart1 on the front piece's waist and LDart1 on the side front's
            ' waist.
            modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            modSkirtHemlineShapes.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y
            ' Draws the front waist level at the centre-front height out to RDart1.X.
            AddLineBP(CfWaistPt, dpP1)

            AddLineBP(RDart1, DartPt1)

            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(DartPt1, dpP1)

            dpP0.X = DartPt1.X
            ' Places a marking LFDartLength below the waist on the dart line.
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength

            FilledRectangleMarking(dpP0)

            dpP1.X = DartPt1.X
            dpP1.Y = 0

            DrawHemline(CfHem, dpP1)

            If udtMeas.SeatedFigure = True Then
                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X
                dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)
                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X
                dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)
                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X
                dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)
            End If


            ' Everything from here to the seams belongs to the side front layer.
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            AddLineBP(LDart1, DartPt1)

            dpP1.X = DartPt1.X
            dpP1.Y = 0

            AddLineBP(DartPt1, dpP1)

            FilledRectangleMarking(DartPt1)

            ' Middle point for the waist arc, set 0.25 outward and just below LDart1.
            dpP1.X = LDart1.X - 0.25
            dpP1.Y = LDart1.Y - 0.01

            AddArcBP(LDart1, dpP1, FSideWaist)

            ' Front waist length is the front piece width FCwd plus the side front arc.
            gdFWaistLength = FCwd + LENGTHOFARC(LDart1, dpP1, FSideWaist)
            dpP1.X = FSideHip.X
            ' Middle point for the hip arc, set 0.25 above the hip.
            dpP1.Y = FSideHip.Y + 0.25

            AddArcBP(FSideWaist, dpP1, FSideHip)

            FSideHem.X = FSideHip.X
            FSideHem.Y = 0

            AddLineBP(FSideHip, FSideHem)
            FilledRectangleMarking(FSideHip)
            dpP1.X = DartPt1.X
            dpP1.Y = 0

            DrawHemline(FSideHem, dpP1)

            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(DartPt1, FSideHip)
            End If

            ' Both pieces receive seam allowances; the straight side-front hemline is drawn from
            ' DartPt1.X between the two AddSeams calls.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
                DrawStraightSideFrontHemline(DartPt1.X, FSideHip, 0)
                AddSeams(109, colLSFront, True)

            End If

            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)

            dpP0.X = -3
            dpP0.Y = 0

            ' Only the side front is moved apart; the front piece stays where it was drawn.
            SeparatePieces(109, dpP0)

        Catch ex As Exception

            Dim st As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Drafts a back split along one dart line. The back piece on layer 112 stops at
    ''' KickPleatHeight, which here is not capped at the hip. The side back on layer 113 runs down
    ''' to the hem. There is no Try, and the routine ends with BackInsetPanel.
    ''' </summary>
    Friend Sub InsetPleatsSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case enumGarmentType.classicskirts
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip,
                                                BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            Case enumGarmentType.Dress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip,
                                                BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select

        ' The arguments are in the reverse order from the front helper: in this routine LDart1
        ' lies on the back piece's waist and RDart1 on the side back's.
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        dpP1.X = CbWaistPt.X
        dpP1.Y = udtSetting.KickPleatHeight
        ' The centre-back line runs from the waist to kick-pleat height; only zipCenterBack draws
        ' it as a plain line, and every other closure uses DrawCB.
        Select Case udtStyle.LClosure


            Case enumSkirtVentClosure.zipCenterBack
                AddLineBP(CbWaistPt, dpP1)
            Case Else
                DrawCB(CbWaistPt, dpP1)


        End Select

        AddLineBP(CbWaistPt, LDart1)

        AddLineBP(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = udtSetting.KickPleatHeight
        ' The back piece's dart edge stops at kick-pleat height and a horizontal line closes it to
        ' centre back, leaving the area below open.
        AddLineBP(dpP0, DartPt1)
        FilledRectangleMarking(DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = udtSetting.KickPleatHeight
        dpP1.X = CbWaistPt.X
        dpP1.Y = udtSetting.KickPleatHeight
        AddLineBP(dpP0, dpP1)

        ' Adds short centre-back seam extensions at X = -gdBodyWidth: upward by SeamAll at the
        ' waist, and downward by SeamAll at kick-pleat height.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = -gdBodyWidth
            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
            DrawCB(CbWaistPt, dpP1)
            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.KickPleatHeight
            dpP1.X = -gdBodyWidth
            dpP1.Y = udtSetting.KickPleatHeight - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)

        End If


        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        AddLineBP(DartPt1, RDart1)

        dpP1.X = DartPt1.X
        dpP1.Y = 0

        AddLineBP(DartPt1, dpP1)

        FilledRectangleMarking(DartPt1)

        dpP1.X = RDart1.X + 0.25
        ' The arc's middle point takes its Y from the centre-back waist, not from RDart1.
        dpP1.Y = CbWaistPt.Y - 0.01

        AddArcBP(RDart1, dpP1, BSideWaist)

        ' Back waist length is BCwd plus the side back arc.
        gdBWaistLength = BCwd + LENGTHOFARC(RDart1, dpP1, BSideWaist)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25

        AddArcBP(BSideWaist, dpP1, BSideHip)

        BSideHem.X = BSideHip.X
        BSideHem.Y = 0

        AddLineBP(BSideHip, BSideHem)

        FilledRectangleMarking(BSideHip)
        dpP1.X = DartPt1.X
        dpP1.Y = 0

        DrawHemline(BSideHem, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
            DrawStraightSideBackHemline(DartPt1.X, BSideHip, 0)
            AddSeams(113, colLSBack, True)

        End If

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - (BCwd + BDart / 2 + 1))
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        ' The side back moves by FSideHip.X and the back piece by 3 less, so the two end up 3
        ' apart horizontally.
        dpP0.X = FSideHip.X
        dpP0.Y = 0

        SeparatePieces(113, dpP0)

        dpP0.X = FSideHip.X - 3
        dpP0.Y = 0

        SeparatePieces(112, dpP0)

        BackInsetPanel()

    End Sub


    ''' <summary>
    ''' Drafts an undarted front split into two pieces. RDart1.X is set to DartPt1.X, so the
    ''' dividing line runs straight from waist to hem. The side waist is given the hip's X, and the
    ''' closure and hemline sweep choose how the side and hem corner are drawn.
    ''' </summary>
    Friend Sub InsetPleatsElasticSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType

                Case enumGarmentType.classicskirts

                    modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip,
                                                            BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

                Case enumGarmentType.Dress

                    modCalcSkirtDarts.GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip,
                                                                    BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)


            End Select

            modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            modSkirtHemlineShapes.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' Removes dart shaping, so the front waist is a level line from X = 0 to the dividing
            ' line.
            RDart1.X = DartPt1.X
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)

            dpP1.X = DartPt1.X
            dpP1.Y = 0

            AddLineBP(RDart1, dpP1)

            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength

            FilledRectangleMarking(dpP0)

            dpP1.X = DartPt1.X
            dpP1.Y = 0

            DrawHemline(CfHem, dpP1)
            '****************************************************
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            FSideWaist.X = FSideHip.X


            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(dpP1, RDart1)
            FilledRectangleMarking(DartPt1)
            AddLineBP(RDart1, FSideWaist)
            ' The front piece contributes the absolute X of the dividing line (for example 4 when
            ' DartPt1.X is -4), and the side front adds its straight waist segment.
            gdFWaistLength = Math.Abs(RDart1.X) + LINELENGTH(RDart1, FSideWaist)
            ' With ventOnly, the side from waist to hip is drawn as markings; every other closure
            ' draws it as a solid line.
            Select Case udtStyle.LClosure


                Case enumSkirtVentClosure.ventOnly
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)

            End Select


            ' The bcw_Up sweep moves the side hem corner 1 to the right of the hip.
            If udtStyle.HemlineSweep = enumHemSweep.bcw_Up Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0

            AddLineBP(FSideHip, FSideHem)

            FilledRectangleMarking(FSideHip)
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            DrawHemline(FSideHem, dpP1)


            ' The crotch tuck uses the centre-front waist point here, while InsetPleatsSkirtFront
            ' passes DartPt1.
            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
                DrawStraightSideFrontHemline(DartPt1.X, FSideHip, 0)
                AddSeams(109, colLSFront, True)

            End If


            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)

            dpP0.X = -3
            dpP0.Y = 0

            SeparatePieces(109, dpP0)

        Catch ex As Exception

            Dim st As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)

        End Try

    End Sub
End Module
