' modSkirtStyles routines of modSkirtStyles.4.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modSkirtStyles

    ''' <summary>
    ''' Draws the whole straight casing-skirt front on layer 108: dimensions and hemline first, then
    ''' the casing, center front, side seam, hem, seated-figure markings, seams, label and front
    ''' kick pleat. AddSeams runs only after every outline line is on the layer. Any exception is
    ''' reported through GeneralError under this method's name.
    ''' </summary>
    Friend Sub StraightCasingSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Closure 15 draws the waist-to-hip side line as markings instead of a solid line, the
            ' same closure for which FrontSideButtonClosure runs further down.
            Select Case udtStyle.LClosure
                Case 15
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select
            FilledRectangleMarking(FSideHip)

            ' Below the hip, the side seam is a side box pleat, markings for a Side Placket, or a
            ' plain line.
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(FSideHip, FSideHem)
                Else
                    AddLineBP(FSideHip, FSideHem)
                End If
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            ' Seated figures get a center line across the front at side-hip height, plus arc
            ' markings 0.5 above and below it, each 0.25 out from the center-front X.
            If udtMeas.SeatedFigure Then
                LegLength = LINELENGTH(dpP0, FSideHip)
                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y
                DrawDartCenter(dpP0, FSideHip)

                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X - 0.25
                dpP1.Y = FSideHip.Y - 0.5
                DrawArcMarkings(dpP0, dpP1, FSideHip)

                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X - 0.25
                dpP1.Y = FSideHip.Y + 0.5
                DrawArcMarkings(dpP0, dpP1, FSideHip)
            End If

            If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            If udtStyle.LClosure = 15 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)
            ' Seams are added only for a positive SeamAll, and only once the outline is complete,
            ' so they surround the finished piece.
            If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, True)

            ' The label is placed halfway to the side hip X and 2 below the waist Y.
            dpP0.X = FSideHip.X / 2.0#
            dpP0.Y = CfWaistPt.Y - 2.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            If udtStyle.FKickPleat Then DrawFrontKickPleat(0.0#)

        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of StraightCasingSkirtFront on layer 112, without a Try block, so
    ''' exceptions reach the caller. SkirtBackSeams may change CbWaistPt, and the label position
    ''' below is taken from the changed value.
    ''' </summary>
    Friend Sub StraightCasingSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LClosure
            Case 15
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)
        End Select

        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            If udtStyleText.LStyle = "Side Placket" Then
                DrawMarkings(BSideHip, BSideHem)
            Else
                AddLineBP(BSideHip, BSideHem)
            End If
        End If

        FilledRectangleMarking(BSideHip)

        SkirtBackHemShapes(CbHem, BSideHem)

        If udtStyle.LClosure = 15 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)
        If udtSetting.SeamAll > 0.0# Then AddSeams(112, colLBack, True)
        If udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)

        ' The label sits at X = -(gdBodyWidth - 2), 2 below the waist Y.
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 2.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' SeparatePieces is given layer 112 and the point (FSideHip.X, 0), taken from the front
        ' piece's side-hip X.
        dpP0.X = FSideHip.X
        dpP0.Y = 0.0#

        SeparatePieces(112, dpP0)

    End Sub

End Module
