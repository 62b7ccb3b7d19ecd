Imports CADEngine.CADEngineCameo
Imports CameoConstants

Imports BriroRia.modFunctionCalls
Imports BriroRia.modGeneral
Imports BriroRia.modStructures
Imports BriroRia.modValidate
Imports BriroRia.modLIBGlobals
Imports BriroRia.modLIBConstants
Imports BriroRia.modLayerConstants
Imports BriroRia.modErrorCodes

Partial Module modSkirtsGored

#Region "Ten Gored Dart Skirts"
    ' Ten Gored A-line Skirt ************************************************************
    Friend Sub StraightDartedTenGoredSkirtFront()
        Try
#Region "Ten Gored Skirt Front"

            ' Ten Gored Skirt Front
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' The two dimension routines take their arguments in different orders. The dress call
            ' starts with the side waist points and puts FWaist/BWaist before FCwd/BCwd, while the
            ' skirt call starts with the center waist points. Keep each list matched to its own
            ' routine.
            Select Case giGarmentType
                Case 3
                    ' calculate waist and hip sizes
                    Call GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)

                Case 8
                    ' calculate waist and hip sizes
                    Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            ' calculate FSide & center front dart points
            Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            ' calculate front hemline shape and skirt panel side seams
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' SkirtFrontSeams has to run while CfHem still holds the value from
            ' CalcFrontSkirtHemline. CfHem is reset to the origin right after, so every hem point
            ' below lies on Y = 0.
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            ' draw curved hemline
            CfHem.X = 0
            CfHem.Y = 0
            ' The panel hem points sit straight below the two dart points on the Y = 0 hem line.
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = CfHem.Y

            ' The RDart1 leg is drawn on the front layer and the LDart1 leg on the center front
            ' layer. That way each piece carries its own dart edge, and DartPt1 is marked on both
            ' layers.
            AddLineBP(CfWaistPt, RDart1) ' draw waist line
            AddLineBP(RDart1, DartPt1)

            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            ' This marks a point one dart length below the center front waist level on DartPt1's
            ' X, separate from the DartPt1 marking.
            FilledRectangleMarking(dpP0) ' draw filled rectangle at dart point

            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(0)
            End If

            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            ' write pattern piece markings
            gActiveCAD.SetLayer(-1, 109) ' center front
            gActiveCAD.SetColor(-1, colLSFront)

            AddLineBP(LDart1, DartPt1)
            FilledRectangleMarking(DartPt1) ' draw filled rectangle at dart point

            AddLineBP(RDart2, DartPt2)
            FilledRectangleMarking(DartPt2) ' draw filled rectangle at dart point

            AddLineBP(LDart1, RDart2) ' connect the two front darts

            ' total waist length
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, RDart2)

            dpP0.X = DartPt2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Center Front"
            DrawText(dpP0, 109)

            dpP0.X = DartPt2.X + 1
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = DartPt2.X + 1
            dpP1.Y = 1
            ' The grainline runs from one unit below the side waist down to Y = 1, one unit above
            ' the hem. For example, a side waist at Y 24 gives a line from 23 to 1.
            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 110) ' side front
            gActiveCAD.SetColor(-1, colLSSFront)

            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2) ' draw filled rectangle at dart point

            AddLineBP(LDart2, FSideWaist) ' left dart to left waist point

            ' total waist length
            gdFWaistLength += LINELENGTH(LDart2, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            ' HemlineSweep 3 flares the side hem by one unit. The front adds 1 here and the back
            ' subtracts 1, mirroring it.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0

            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            ' draw filled rectangle at dart point
            FilledRectangleMarking(FSideHip)

            dpP0.X = FSideHip.X + 1.5
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 1.5
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)

            ' Princess Panel Hemline Shapes **************************************************
            Call SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, RDart1, LDart1, RDart2, LDart2, DartPt1, DartPt2, FSideHem)

            ' Seam allowance is added per layer before the pieces are separated. A SeamAll of zero
            ' or less adds none.
            If udtSetting.SeamAll > 0 Then
                ' add seams to all pieces
                Call AddSeams(108, colLFront, True)
                Call AddSeams(109, colLSFront, True)
                Call AddSeams(110, colLSSFront, True)
            End If

            ' separate pieces
            dpP0.X = -6
            dpP0.Y = 0

            ' Layer 108 stays in place, while 109 moves by -6 and 110 by -11 in X so the pieces
            ' lie side by side.
            SeparatePieces(109, dpP0)

            dpP0.X = -11
            dpP0.Y = 0
            SeparatePieces(110, dpP0)

#End Region

        Catch ex As Exception
            Dim currentMethod As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub

    ' Ten Gored A-line Skirt ************************************************************
    Friend Sub StraightDartedTenGoredSkirtBack()

#Region "Ten Gored Skirt Back"

        ' This routine has no Try block, so an exception reaches the caller instead of
        ' GeneralError.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3
                ' calculate waist and hip sizes
                Call GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)

            Case 8
                ' calculate waist and hip sizes
                Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        ' calculate back & side back dart points
        CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem) ' CbHem=hemline nape

        ' calculate back hemline shape and skirt panel side seams
        Call SkirtBackSeams(CbWaistPt, CbHem)

        CbHem.X = CbWaistPt.X
        CbHem.Y = 0

        ' points for hemline shape
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0

        ' Back naming mirrors the front. The LDart1 leg belongs to the center back piece on layer
        ' 112, and the RDart1 leg to layer 113.
        AddLineBP(CbWaistPt, LDart1) ' draw waist line
        AddLineBP(LDart1, DartPt1)

        FilledRectangleMarking(DartPt1) ' draw filled rectangle at dart point

        ' Closure 15 draws no kick pleat. Only closure 4 with BKickPleat set draws one, whereas
        ' the front pleat depends on FKickPleat alone.
        Select Case udtStyle.LClosure
            Case 15
            Case 4
                If udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If
        End Select

        ' For example, a gdBodyWidth of 10 puts the label at X = -9.5.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' write pattern piece markings
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        AddLineBP(RDart1, DartPt1)
        FilledRectangleMarking(DartPt1) ' draw filled rectangle at dart point

        AddLineBP(LDart2, DartPt2)
        FilledRectangleMarking(DartPt2) ' draw filled rectangle at dart point

        AddLineBP(RDart1, LDart2) ' connect the two back darts

        ' total waist length
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1) + LINELENGTH(RDart1, LDart2)

        dpP0.X = DartPt1.X + 1
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = DartPt1.X + 1
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)

        AddLineBP(RDart2, DartPt2)
        ' draw filled rectangle at dart point
        FilledRectangleMarking(DartPt2)

        AddLineBP(RDart2, BSideWaist) ' right dart to left waist point

        ' total waist length
        gdBWaistLength += LINELENGTH(RDart2, BSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)

        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0

        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If

        ' draw filled rectangle at dart point
        FilledRectangleMarking(BSideHip)

        ' The back side grainline sits 2 units toward negative X from the hip point, where the
        ' front one sits 1.5 toward positive X.
        dpP0.X = BSideHip.X - 2
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 2
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = DartPt2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)

        ' Princess Panel Hemline Shapes **************************************************
        Call SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, LDart1, RDart1, RDart2, LDart2, DartPt1, DartPt2, BSideHem)

        If udtSetting.SeamAll > 0 Then
            ' add seams to all pieces
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
            Call AddSeams(114, colLSSBack, True)
        End If

        ' separate pieces
        dpP0.X = FSideHip.X - 10
        dpP0.Y = 0
        ' Spacing is measured from FSideHip.X, which this routine's dimension call refilled. The
        ' darted back uses offsets of 10, 16 and 6.
        SeparatePieces(113, dpP0)

        dpP0.X = FSideHip.X - 16
        dpP0.Y = 0

        SeparatePieces(112, dpP0)

        dpP0.X = FSideHip.X - 6
        dpP0.Y = 0
        SeparatePieces(114, dpP0)

#End Region

    End Sub

#End Region

#Region "Ten Gored Elastic Waist Skirts"
    ' Ten Gored Front Skirt With Smooth Hemline Shapes ******************************
    Friend Sub StraightTenGoredElasticSkirtFront()
        Try
#Region "Ten Gored Elastic Waist Front"

            ' Ten Gored Elastic Waist Skirt Front
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType
                Case 3
                    ' calculate waist and hip sizes
                    Call GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)

                Case 8
                    ' calculate waist and hip sizes
                    Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            ' calculate FSide & center front dart points
            Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            ' calculate front hemline shape and skirt panel side seams
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            Call SkirtFrontSeams(CfWaistPt, CfHem)

            ' draw curved hemline
            CfHem.X = 0
            CfHem.Y = 0
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = CfHem.Y

            'equalize centers
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X

            RDart2.X = DartPt2.X
            LDart2.X = DartPt2.X

            ' After the centers are equalized, each dart leg shares its dart point's X, so every
            ' dart collapses to a vertical line with no intake. The waist spans therefore take in
            ' the former dart width, and the hem shape call later receives these collapsed legs.
            AddLineBP(CfWaistPt, RDart1) ' draw waist line
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1)

            AddLineBP(RDart1, DartPt1)

            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            FilledRectangleMarking(dpP0) ' draw filled rectangle at dart point

            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(0)
            End If

            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            ' write pattern piece markings
            gActiveCAD.SetLayer(-1, 109) ' center front
            gActiveCAD.SetColor(-1, colLSFront)

            AddLineBP(LDart1, DartPt1)
            FilledRectangleMarking(DartPt1) ' draw filled rectangle at dart point

            AddLineBP(RDart2, DartPt2)
            FilledRectangleMarking(DartPt2) ' draw filled rectangle at dart point

            AddLineBP(LDart1, RDart2) ' connect the two front darts
            gdFWaistLength += LINELENGTH(LDart1, RDart2)


            dpP0.X = DartPt2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Center Front"
            DrawText(dpP0, 109)

            dpP0.X = DartPt2.X + 1
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = DartPt2.X + 1
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 110) ' side front
            gActiveCAD.SetColor(-1, colLSSFront)

            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2) ' draw filled rectangle at dart point

            ' Waist style 3 moves the side waist straight above the hip, which makes the upper
            ' side seam vertical. With closure 15, markings are drawn in place of that seam line.
            Select Case udtStyle.LWaist
                Case 3
                    FSideWaist.X = FSideHip.X
                    AddLineBP(LDart2, FSideWaist) ' left dart to left waist point
                    gdFWaistLength += LINELENGTH(LDart2, FSideWaist)

                    Select Case udtStyle.LClosure
                        Case 15
                            DrawMarkings(FSideWaist, FSideHip)

                        Case Else
                            AddLineBP(FSideWaist, FSideHip)
                    End Select

                Case Else
                    ' Otherwise the waist edge curves through a point 0.25 left of and 0.01 below
                    ' LDart2. The waist length adds the arc length, not the chord.
                    dpP1.X = LDart2.X - 0.25
                    dpP1.Y = LDart2.Y - 0.01
                    AddArcBP(LDart2, dpP1, FSideWaist)
                    gdFWaistLength += LENGTHOFARC(LDart2, dpP1, FSideWaist)

                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)

            End Select

            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0

            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            ' draw filled rectangle at dart point
            FilledRectangleMarking(FSideHip)

            dpP0.X = FSideHip.X + 1.5
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 1.5
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)

            ' Princess Panel Hemline Shapes **************************************************
            Call SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, RDart1, LDart1, RDart2, LDart2, DartPt1, DartPt2, FSideHem)

            If udtSetting.SeamAll > 0 Then
                ' add seams to all pieces
                Call AddSeams(108, colLFront, True)
                Call AddSeams(109, colLSFront, True)
                Call AddSeams(110, colLSSFront, True)
            End If

            ' separate pieces
            dpP0.X = -3
            dpP0.Y = 0

            ' The elastic front spaces its pieces more closely than the darted front, using -3 and
            ' -6 instead of -6 and -11.
            SeparatePieces(109, dpP0)

            dpP0.X = -6
            dpP0.Y = 0
            SeparatePieces(110, dpP0)

#End Region

        Catch ex As Exception
            Dim currentMethod As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub

    ' Ten Gored Back Skirt With Smooth Hemline Shape ******************************
    Friend Sub StraightTenGoredElasticSkirtBack()

        ' Ten Gored Elastic Waist Skirt Back
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3
                ' calculate waist and hip sizes
                Call GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)

            Case 8
                ' calculate waist and hip sizes
                Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        ' calculate back & side back dart points
        CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem) ' CbHem=hemline nape

        ' calculate back hemline shape and skirt panel side seams
        Call SkirtBackSeams(CbWaistPt, CbHem)

        CbHem.X = CbWaistPt.X
        CbHem.Y = 0

        ' points for hemline shape
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0

        'equalize centers
        RDart1.X = DartPt1.X
        LDart1.X = DartPt1.X

        RDart2.X = DartPt2.X
        LDart2.X = DartPt2.X

        ' The back dart legs were collapsed onto their dart points above, so this span already
        ' includes the former intake.
        AddLineBP(CbWaistPt, LDart1) ' draw waist line
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1)

        AddLineBP(LDart1, DartPt1)

        FilledRectangleMarking(DartPt1) ' draw filled rectangle at dart point

        Select Case udtStyle.LClosure
            Case 15
            Case 4
                If udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If
        End Select

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' write pattern piece markings
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        AddLineBP(RDart1, DartPt1)
        FilledRectangleMarking(DartPt1) ' draw filled rectangle at dart point

        AddLineBP(LDart2, DartPt2)
        FilledRectangleMarking(DartPt2) ' draw filled rectangle at dart point

        AddLineBP(RDart1, LDart2) ' connect the two back darts
        gdBWaistLength += LINELENGTH(RDart1, LDart2)

        dpP0.X = DartPt1.X + 1
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = DartPt1.X + 1
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)

        AddLineBP(RDart2, DartPt2)
        FilledRectangleMarking(DartPt2) ' draw filled rectangle at dart point

        Select Case udtStyle.LWaist
            Case 3
                ' This mirrors the front: waist style 3 puts the back side waist straight above
                ' the hip, and closure 15 replaces the seam line with markings.
                BSideWaist.X = BSideHip.X
                AddLineBP(RDart2, BSideWaist) ' right dart to left waist point
                gdBWaistLength += LINELENGTH(RDart2, BSideWaist)

                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(BSideWaist, BSideHip)

                    Case Else
                        AddLineBP(BSideWaist, BSideHip)
                End Select

            Case Else
                ' The curve point sits 0.25 to the right of RDart2, mirroring the front's -0.25.
                ' Arc length, not chord, goes into the waist length.
                dpP1.X = RDart2.X + 0.25
                dpP1.Y = RDart2.Y - 0.01
                AddArcBP(RDart2, dpP1, BSideWaist)
                gdBWaistLength += LENGTHOFARC(RDart2, dpP1, BSideWaist)

                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)

        End Select

        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0

        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If

        FilledRectangleMarking(BSideHip)

        dpP0.X = BSideHip.X - 2
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 2
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = DartPt2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)

        ' Princess Panel Hemline Shapes **************************************************
        Call SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, LDart1, RDart1, RDart2, LDart2, DartPt1, DartPt2, BSideHem)

        If udtSetting.SeamAll > 0 Then
            ' add seams to all pieces
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
            Call AddSeams(114, colLSSBack, True)
        End If

        ' separate pieces
        dpP0.X = FSideHip.X - 8
        dpP0.Y = 0
        ' The elastic back uses offsets of 8, 12 and 4 from FSideHip.X, closer than the darted
        ' back's 10, 16 and 6.
        SeparatePieces(113, dpP0)

        dpP0.X = FSideHip.X - 12
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        dpP0.X = FSideHip.X - 4
        dpP0.Y = 0
        SeparatePieces(114, dpP0)

    End Sub

#End Region

End Module
