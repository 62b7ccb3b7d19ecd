' Draws the front and back pattern pieces for a straight ten-gored skirt with a casing waist and
' for a straight gored skirt with an elastic waist, placing lines, markings, grainlines and labels
' onto numbered CAD layers. Each routine first fills shared point variables (waist, hip and hem
' points) from a dimension routine, derives seam and panel points from them, and then draws one
' piece at a time. Before each piece it switches the layer and colour, so AddSeams and
' SeparatePieces can later act on a whole layer. Front pieces go on layers 108 to 110 and back
' pieces on 112 to 114. Both front routines report exceptions through GeneralError, while the back
' routines have no handler, so their errors reach the caller.
Partial Module modSkirtsGored
    Friend Sub StraightCasingTenGoredSkirtFront()
        Try
            ' Everything drawn until the next SetLayer call lands on layer 108, the center front
            ' piece; AddSeams and SeparatePieces later select pieces only by this layer number.
            gActiveCAD.SetLayer(-1, 108)   'Set current layer
            gActiveCAD.SetColor(-1, colLFront)

            ' Fills the shared waist and hip points and the front and back widths; every position
            ' below is derived from these values.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            ' The hemline routine fills CfHem and FSideHem, but CfHem is reset to the origin a few
            ' lines further down.
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' The distances passed are FDartPosition and then half the waist left after it; for
            ' example, FWaist 7 and FDartPosition 3 give 3, then (7 - 3) / 2 = 2 beyond RDart1.
            Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
            Locate(RDart1, FSideWaist, (FWaist - udtSetting.FDartPosition) / 2.0, RDart2)

            ' Putting the center front hem at the origin makes Y 0 the hem baseline that every hem
            ' point below shares.
            CfHem.X = 0
            CfHem.Y = 0

            ' Both sides of each dart start at the same waist point, so the dart lines become
            ' panel seams with no take-up, and the gores are split along them.
            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y

            DartPt1.X = RDart1.X
            ' The dart point lies LFDartLength straight below RDart1; DartPt2 copies its height so
            ' both seam lines end at the same level.
            DartPt1.Y = RDart1.Y - udtSetting.LFDartLength

            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y
            LDart2.X = RDart2.X
            LDart2.Y = RDart2.Y

            DartPt2.X = RDart2.X
            DartPt2.Y = DartPt1.Y

            ' FCenterHem and FPanelHem are the hem ends of the two seam lines, and they are handed
            ' to the hem-shape routine at the end.
            FCenterHem.X = RDart1.X
            FCenterHem.Y = CfHem.Y

            FPanelHem.X = DartPt2.X
            FPanelHem.Y = CfHem.Y

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            ' For a dress waistline (garment type 3), ULength 3 lets EmpireTenGoredFront draw the
            ' top edge, and any other length draws only the center front waist segment here;
            ' skirts use the casing routine instead.
            If giGarmentType = 3 Then '*** Front Waistline
                Select Case udtStyle.ULength
                    Case 3
                        EmpireTenGoredFront(CfWaistPt, RDart1, RDart2)
                    Case Else
                        AddLineBP(CfWaistPt, RDart1)
                End Select
            Else
                DrawSkirtTenGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, RDart2, FSideHip)
            End If

            SkirtFrontSeams(CfWaistPt, CfHem)
            ' Center panel edge from the waist down to the dart point, marked at its lower end.
            AddLineBP(RDart1, DartPt1)

            ' The dart-end marking is placed at the dart point.
            dpP0.X = DartPt1.X
            dpP0.Y = DartPt1.Y
            FilledRectangleMarking(dpP0)

            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(0)
            End If

            ' The label sits 0.5 right of the dart point and 4 below the center front waist.
            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)


            ' Layer 109 holds the middle panel between the two seam lines.
            gActiveCAD.SetLayer(-1, 109)   'Set current layer
            gActiveCAD.SetColor(-1, colLSFront)

            ' This waist segment is drawn only where neither the empire routine nor the casing
            ' routine already covers it: for dresses whose ULength is not 3, and for skirts only
            ' when LWaist is 1, 6, 9 or 12.
            If giGarmentType = 3 Then '*** Front Waistline
                If udtStyle.ULength <> 3 Then
                    AddLineBP(LDart1, RDart2)
                End If
            Else
                Select Case udtStyle.LWaist
                    Case 1, 6, 9, 12
                        AddLineBP(LDart1, RDart2)
                End Select
            End If

            AddLineBP(LDart1, DartPt1)
            FilledRectangleMarking(DartPt1)
            AddLineBP(RDart2, DartPt2)
            FilledRectangleMarking(DartPt2)

            dpP0.X = DartPt2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Center Front"
            DrawText(dpP0, 109)

            ' The vertical grainline runs 1 right of DartPt2, from 1 below the side waist down to
            ' Y 1, just above the hem baseline.
            dpP0.X = DartPt2.X + 1.0
            dpP0.Y = FSideWaist.Y - 1.0
            dpP1.X = DartPt2.X + 1.0
            dpP1.Y = 1.0
            DrawGrainline(dpP0, dpP1)


            ' Layer 110 holds the side front panel.
            gActiveCAD.SetLayer(-1, 110)   'Set current layer
            gActiveCAD.SetColor(-1, colLSSFront)

            If giGarmentType = 3 Then '*** Front Waistline
                If udtStyle.ULength <> 3 Then
                    AddLineBP(FSideWaist, LDart2)
                End If
            Else
                Select Case udtStyle.LWaist
                    Case 1, 6, 9, 12
                        AddLineBP(FSideWaist, LDart2)
                End Select
            End If

            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)

            ' With closure 15, the side seam above the hip becomes markings rather than a cut
            ' line, and FrontSideButtonClosure adds the closure details near the end.
            Select Case udtStyle.LClosure
                Case 15
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select

            'Side hem
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1.0
            Else
                FSideHem.X = FSideHip.X
            End If

            FSideHem.Y = 0.0
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                ' The choice here is made on the style text, not on a numeric code; a side placket
                ' marks the seam below the hip instead of drawing it.
                Select Case udtStyleText.LStyle
                    Case "Side Placket"
                        DrawMarkings(FSideHip, FSideHem)
                    Case Else
                        AddLineBP(FSideHip, FSideHem)
                End Select

            End If
            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)

            ' Side panel grainline placed 1.5 right of the hip point, over the same vertical span
            ' as the middle panel's grainline.
            dpP0.X = FSideHip.X + 1.5
            dpP0.Y = FSideWaist.Y - 1.0
            dpP1.X = FSideHip.X + 1.5
            dpP1.Y = 1.0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideHip.X + 1.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)


            '----- Hemline shape
            SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, RDart1, LDart1, RDart2, LDart2, DartPt1, DartPt2, FSideHem)


            If udtStyle.LClosure = 15 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            ' Seams are added only after all lines exist on each layer; a SeamAll value of 0 skips
            ' seam allowances entirely.
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
                AddSeams(110, colLSSFront, True)
            End If
            ' The middle and side panels are shifted 6 and 11 to the left so they no longer sit on
            ' top of the center front piece.
            dpP0.X = -(6.0)
            dpP0.Y = 0
            SeparatePieces(109, dpP0)

            dpP0.X = -(11.0)
            dpP0.Y = 0
            SeparatePieces(110, dpP0)

        Catch ex As Exception
            Dim st As String = Reflection.MethodInfo.GetCurrentMethod.Name
            'CALL GENERAL PROGRAM ERROR ROUTINE
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the front on layers 112 to 114, but the LDart points are located first and the RDart
    ''' points copy them, so the roles of left and right are swapped compared with the front.
    ''' </summary>
    Friend Sub StraightCasingTenGoredSkirtBack()
        gActiveCAD.SetLayer(-1, 112)   'Set current layer
        gActiveCAD.SetColor(-1, colLBack)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
        Locate(LDart1, BSideWaist, (BWaist - udtSetting.BDartPosition) / 2.0, LDart2)

        ' CbHem keeps the X of the center back waist, whereas the front hem is placed at X 0.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0.0

        RDart1.X = LDart1.X
        RDart1.Y = LDart1.Y
        RDart2.X = LDart2.X
        RDart2.Y = LDart2.Y

        DartPt1.X = LDart1.X
        DartPt1.Y = LDart1.Y - udtSetting.LBDartLength

        DartPt2.X = LDart2.X
        DartPt2.Y = DartPt1.Y

        ' The hem ends of the seam lines sit under the dart points on the Y 0 baseline.
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        If giGarmentType = 3 Then '*** Back Waistline
            Select Case udtStyle.ULength
                Case 3
                    EmpireTenGoredBack(CbWaistPt, LDart1, LDart2)
                Case Else
                    AddLineBP(CbWaistPt, LDart1)
            End Select
        Else
            DrawSkirtTenGoredBackCasing(CbWaistPt, BSideWaist, LDart1, LDart2, BSideHip)
        End If

        SkirtBackSeams(CbWaistPt, CbHem)
        AddLineBP(LDart1, DartPt1)
        FilledRectangleMarking(DartPt1)

        If udtStyle.BKickPleat = True Then
            DrawBackKickPleat(0)
        End If

        ' This label is positioned from -gdBodyWidth rather than from a dart point as the other
        ' labels are.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)


        gActiveCAD.SetLayer(-1, 113)   'Set current layer
        gActiveCAD.SetColor(-1, colLSBack)

        If giGarmentType = 3 Then '*** Back Waistline
            If udtStyle.ULength <> 3 Then
                AddLineBP(LDart1, RDart2)
            End If
        Else
            Select Case udtStyle.LWaist
                Case 1, 6, 9, 12
                    AddLineBP(LDart1, RDart2)
            End Select
        End If

        AddLineBP(RDart1, DartPt1)
        FilledRectangleMarking(DartPt1)
        AddLineBP(LDart2, DartPt2)
        FilledRectangleMarking(DartPt2)

        dpP0.X = DartPt1.X + 1.0
        dpP0.Y = BSideWaist.Y - 1.0
        dpP1.X = DartPt1.X + 1.0
        dpP1.Y = 1.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Center Back"
        DrawText(dpP0, 113)


        gActiveCAD.SetLayer(-1, 114)   'Set current layer
        gActiveCAD.SetColor(-1, colLSSBack)

        If giGarmentType = 3 Then '*** Back Waistline
            If udtStyle.ULength <> 3 Then
                AddLineBP(BSideWaist, LDart2)
            End If
        Else
            Select Case udtStyle.LWaist
                Case 1, 6, 9, 12
                    AddLineBP(BSideWaist, LDart2)
            End Select
        End If

        AddLineBP(RDart2, DartPt2)
        FilledRectangleMarking(DartPt2)

        Select Case udtStyle.LClosure
            Case 15
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)
        End Select

        'Side hem
        If udtStyle.HemlineSweep = 3 Then
            ' The back side hem moves 1 to the left under sweep 3, the opposite direction to the
            ' front.
            BSideHem.X = BSideHip.X - 1.0
        Else
            BSideHem.X = BSideHip.X
        End If

        BSideHem.Y = 0
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        ' Marks the hip point on the side back layer after both side seam segments are drawn.
        FilledRectangleMarking(BSideHip)

        dpP0.X = BSideHip.X - 2.0
        dpP0.Y = BSideWaist.Y - 1.0
        dpP1.X = BSideHip.X - 2.0
        dpP1.Y = 1.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = DartPt2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)


        '----- Hemline shape
        SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, LDart1, RDart1, RDart2, LDart2, DartPt1, DartPt2, BSideHem)

        If udtStyle.LClosure = 15 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        ' A seated figure adds a back hip dart between the side waist and the hip.
        If udtMeas.SeatedFigure = True Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
            AddSeams(114, colLSSBack, True)
        End If

        'Separate
        dpP0.X = FSideHip.X - 15.0
        dpP0.Y = 0
        SeparatePieces(113, dpP0)

        dpP0.X = FSideHip.X - 22.0
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        dpP0.X = FSideHip.X - 9.0
        dpP0.Y = 0
        SeparatePieces(114, dpP0)
    End Sub

    ''' <summary>
    ''' Elastic front in two pieces (layers 108 and 109) split at a single dart point. The dimension
    ''' source depends on the garment type: 3 uses the dress routine and 8 uses the skirt routine,
    ''' while any other value calls neither, so the shared points keep whatever values they held
    ''' before.
    ''' </summary>
    Friend Sub StraightGoredElasticSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, 108)   'Set current layer
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType
                Case 3
                    GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)
            ' Moving both dart sides to DartPt1's X makes the seam between the two panels vertical
            ' from the waist to the hem.
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X

            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y
            AddLineBP(CfWaistPt, RDart1)

            '-Front flare elastic strip
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            If udtStyle.TrainStyle <> 1 Then
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(CfHem, dpP1)
                Else
                    DrawHemline(CfHem, dpP1)
                End If
            End If

            'Hem length
            gdHemLength = LINELENGTH(CfHem, dpP1)

            If udtStyle.TrainStyle = 1 Then
                AddLineBP(RDart1, FCenterHem)
            End If

            ' A seated figure gets a center line across the center panel at hip height, plus
            ' markings 0.5 above and 0.5 below it.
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

            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(0)
            End If

            gActiveCAD.SetLayer(-1, 109)   'Set current layer
            gActiveCAD.SetColor(-1, colLSFront)

            If udtStyle.TrainStyle = 1 Then
                AddLineBP(LDart1, FCenterHem)
            End If

            ' LWaist 3 gives a straight waist: the side waist moves directly above the hip, and
            ' the waist length counts the center panel as the seam's distance from X 0 plus the
            ' straight side segment.
            Select Case udtStyle.LWaist
                Case 3
                    FSideWaist.X = FSideHip.X
                    AddLineBP(LDart1, FSideWaist)
                    gdFWaistLength = Math.Abs(RDart1.X) + LINELENGTH(LDart1, FSideWaist)
                    Select Case udtStyle.LClosure
                        Case 15
                            DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            AddLineBP(FSideWaist, FSideHip)
                    End Select

                Case Else

                    ' Otherwise an arc from the seam to the side waist passes through a point 0.25
                    ' left of LDart1 and 0.01 below it; the waist length then uses the arc length
                    ' instead of a straight line.
                    dpP1.X = LDart1.X - 0.25
                    dpP1.Y = LDart1.Y - 0.01
                    AddArcBP(LDart1, dpP1, FSideWaist)   'Front center dart line to side seam line at waistline
                    gdFWaistLength = Math.Abs(RDart1.X) + LENGTHOFARC(LDart1, dpP1, FSideWaist)

                    ' The side curve bulges through a point 0.25 above the hip point.
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)   'Side waistline to FSH
            End Select

            'Side hem
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1.0
            Else
                FSideHem.X = FSideHip.X
            End If

            FSideHem.Y = 0.0
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            FilledRectangleMarking(FSideHip)

            dpP0.X = FSideHip.X + 3.0
            dpP0.Y = FSideWaist.Y - 1.0
            dpP1.X = FSideHip.X + 3.0
            dpP1.Y = 1.0
            DrawGrainline(dpP0, dpP1)

            '-Front side hemline
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            If udtStyle.TrainStyle <> 1 Then
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(FSideHem, dpP1)
                Else
                    DrawHemline(FSideHem, dpP1)
                End If
            End If
            ' The total front hem adds the side panel hem, the center hem stored earlier, and the
            ' extension gdFHemlineExt.
            gdFHemline = LINELENGTH(FSideHem, dpP1) + gdHemLength + gdFHemlineExt

            '----- Hemline shape
            SkirtFrontPrincessHemShapes(CfHem, FCenterHem, RDart1, LDart1, RDart1, FSideHip, FSideHem)

            If udtMeas.SeatedFigure = True Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(DartPt1, FSideHip)
            End If

            ' Called while layer 109 is current and before AddSeams runs on that layer.
            If udtSetting.SeamAll > 0.0# Then

                DrawStraightSideFrontHemline(LDart1.X, FSideHip, 0)
            End If

            If udtSetting.SeamAll > 0.0# Then
                AddSeams(108, colLFront, True)
            End If

            If udtSetting.SeamAll > 0.0# Then
                AddSeams(109, colLSFront, True)
            End If

            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 1.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)

            '----Separate
            dpP0.X = -3.0
            dpP0.Y = 0
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            Dim st As String = Reflection.MethodInfo.GetCurrentMethod.Name
            'CALL GENERAL PROGRAM ERROR ROUTINE
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back elastic pieces on layers 112 and 113, laid out like the front but with LDart and RDart
    ''' roles swapped. The waist length set first from BWaist + BDart is replaced in both branches
    ''' of the LWaist selection below.
    ''' </summary>
    Friend Sub StraightGoredElasticSkirtBack()
        gActiveCAD.SetLayer(-1, 112)   'Set current layer
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3
                GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
            Case 8
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)
        ' This waist length is replaced in both branches of the LWaist selection below.
        gdBWaistLength = BWaist + BDart
        RDart1.X = DartPt1.X
        LDart1.X = DartPt1.X
        AddLineBP(CbWaistPt, LDart1)

        '-Back side flare
        dpP0.X = DartPt1.X
        dpP0.Y = 0
        If udtStyle.TrainStyle <> 1 Then
            If udtStyle.HemlineTreatment > 0 Then
                AddLineBP(dpP0, CbHem)
            Else
                DrawHemline(dpP0, CbHem)
            End If
        End If

        'Hem length
        gdHemLength = LINELENGTH(dpP0, CbHem)

        If udtStyle.TrainStyle = 1 Then
            AddLineBP(BCenterHem, LDart1)
        End If

        ' The back kick pleat is drawn only with closure 4.
        Select Case udtStyle.LClosure
            Case 4
                If udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If
        End Select

        gActiveCAD.SetLayer(-1, 113)   'Set current layer
        gActiveCAD.SetColor(-1, colLSBack)

        If udtStyle.TrainStyle = 1 Then
            AddLineBP(RDart1, BCenterHem)
        End If

        Select Case udtStyle.LWaist
            Case 3
                BSideWaist.X = BSideHip.X
                AddLineBP(RDart1, BSideWaist)
                ' The center panel's waist is measured from X -gdBodyWidth to the seam; for
                ' example, gdBodyWidth 10 and LDart1.X -6 give |-10 + 6| = 4, plus the side
                ' segment.
                gdBWaistLength = Math.Abs(-gdBodyWidth - LDart1.X) + LINELENGTH(RDart1, BSideWaist)
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(BSideWaist, BSideHip)
                    Case Else
                        AddLineBP(BSideWaist, BSideHip)
                End Select

            Case Else
                dpP1.X = RDart1.X + 0.25
                dpP1.Y = RDart1.Y - 0.01
                AddArcBP(RDart1, dpP1, BSideWaist)
                gdBWaistLength = Math.Abs(-gdBodyWidth - LDart1.X) + LENGTHOFARC(RDart1, dpP1, BSideWaist)

                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
        End Select

        'Side hem
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1.0
        Else
            BSideHem.X = BSideHip.X
        End If

        BSideHem.Y = 0.0
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If

        FilledRectangleMarking(BSideHip)

        '-Back side flare
        dpP1.X = LDart1.X
        dpP1.Y = 0
        If udtStyle.TrainStyle <> 1 Then
            If udtStyle.HemlineTreatment > 0 Then
                AddLineBP(BSideHem, dpP1)
            Else
                DrawHemline(BSideHem, dpP1)
            End If
        End If
        ' The total back hem adds the side hem, the center hem stored as gdHemLength, and the
        ' extension gdBHemlineExt.
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdHemLength + gdBHemlineExt

        '----- Hemline shape
        SkirtBackPrincessHemShapes(CbHem, BCenterHem, LDart1, RDart1, LDart1, BSideHip, BSideHem)

        If udtMeas.SeatedFigure = True Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(112, colLBack, True)

            ' Runs while layer 113 is current, between the seam allowance calls for the two
            ' layers.
            DrawStraightSideBackHemline(DartPt1.X, BSideHip, 0)
            AddSeams(113, colLSBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 5.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        '----Separate
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(113, dpP0)

        dpP0.X = FSideHip.X - 3.0
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

End Module
