' Draws the front and back pieces of a straight darted skirt on the active CAD drawing, the front
' on layer 108 and the back on layer 112. Each routine fills module-level points with waist and
' hip dimensions, computes the hemline and then draws the waist (darts or a plain line), the side
' curve, the side seam, the hem shapes and any optional pleats, closures and seams. The piece is
' labelled last. dpP0 and gsPieceName are shared scratch values, set before each marking or label
' call. Only the front routine catches errors; the back routine ends by passing layer 112 to
' SeparatePieces.
Option Strict Off
Option Explicit On

Partial Module modSkirtStyles

    Friend Sub StraightDartedSkirtFront()

        Try
            ' Layer 108 and the front colour are chosen before any drawing, and AddSeams later
            ' receives the same layer and colour.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Garment type 3 reads dress dimensions, whose argument order differs from
            ' GetSkirtDimensions (side points first), so the two calls cannot be swapped without
            ' reordering their arguments.
            Select Case giGarmentType
                Case 3
                    Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
                Case Else
                    Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            ' CfHem and FSideHem are derived from FSideHip, so this must follow the dimensions
            ' call; the seams, side seam and hem shapes below all use them.
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            Select Case udtStyle.LWaist
                Case 8
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    ' Any dart count other than 1, 2 or 3, including 0, gives a straight waist
                    ' line, and its length is stored in gdFWaistLength here.
                    If udtStyle.NumFWaistDarts = 1 Then
                        DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        DrawThreeFrontSkirtDarts()
                    Else
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If

            End Select

            ' WaistFit 3 gives a straight side from waist to hip. Otherwise an arc runs through a
            ' point at the hip's X and 0.25 further in Y; for example, a hip at (10, -8) gives a
            ' midpoint of (10, -7.75).
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            ' Only garment type 1 draws a hip-line marking, from X = 0 to the side hip, with the
            ' third argument 2 units left of the start.
            If giGarmentType = 1 Then
                dpP0.X = 0.0#
                dpP0.Y = FSideHip.Y
                gsPieceName = "Hip Line"
                DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2.0#)
            End If

            FilledRectangleMarking(FSideHip)

            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            If udtStyle.LClosure = 15 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)
            ' Seam allowances are added only when SeamAll is positive, after every outline line
            ' has been drawn.
            If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, True)

            dpP0.X = -2.0#
            dpP0.Y = CfWaistPt.Y - 2.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            If udtStyle.FKickPleat Then
                DrawFrontKickPleat(0.0#)
            End If

        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    Friend Sub StraightDartedSkirtBack()

        ' There is no Try block here, so an exception propagates to the caller instead of reaching
        ' GeneralError.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3
                Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LWaist
            Case 8
                DrawElasticBackSkirtDarts(BSideWaist)
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        DrawOneBackSkirtDart()
                    Case 2
                        DrawTwoBackSkirtDarts()
                    Case 3
                        DrawThreeBackSkirtDarts()
                    Case Else
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End Select
        End Select

        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select

        ' This mirrors the front routine but starts at -gdBodyWidth and offsets 2 units to the
        ' right.
        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideHip.Y
            gsPieceName = "Hip Line"
            DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2.0#)
        End If


        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If

        FilledRectangleMarking(BSideHip)

        SkirtBackHemShapes(CbHem, BSideHem)

        If udtStyle.LClosure = 15 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)
        If udtSetting.SeamAll > 0.0# Then AddSeams(112, colLBack, True)

        ' The back kick pleat needs all three conditions together: closure 4, hemline treatment 0
        ' and BKickPleat.
        If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
            DrawBackKickPleat(0.0#)
        End If

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' LStyle 2 offsets by the pleat width; for example, a PleatWidth of 2 gives X = -8.
        ' Otherwise FSideHip.X is used, as filled by this routine's dimensions call.
        If udtStyle.LStyle = 2 Then
            dpP0.X = -(6.0# + udtSetting.PleatWidth)
            dpP0.Y = 0.0#
        Else
            dpP0.X = FSideHip.X
            dpP0.Y = 0.0#
        End If

        SeparatePieces(112, dpP0)


    End Sub

End Module
