' Draws skirt front pattern pieces into the active CAD drawing: an asymmetrical front split into
' left and right halves, a dress straight darted front, and a dress front with an inset pleat
' panel. Each routine sets layer and colour first, fills the shared module-level points
' (CfWaistPt, FSideHip, CfHem and so on) from the dimension and hemline helpers, draws the
' outline, adds seams, and then labels the piece. The scratch points dpP0 and dpP1 are reused
' between calls, and gsPieceName must be set before the text call.
Partial Module modSkirtStyles

#Region "Asymmetrical Skirts"
    Friend Sub AsymmetricalSkirtFront()
        Dim dHeight As Double
        Dim dFLength As Double
        Dim dBLength As Double
        Dim BSideWaist As Point2d, BSideHip As Point2d
        Dim BSideHem As Point2d
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip,
                               FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            giFBodySide = 0
            ' Half the hip depth left after the front drop; e.g. HipDepth 8 and CfDrop 0.5 give
            ' 3.75, so P0 sits 7.75 below the waist Y and, with FWaist 14, 7 to the right of
            ' centre front.
            dHeight = (udtSetting.HipDepth - udtSetting.CfDrop) / 2
            P0.X = CfWaistPt.X + FWaist / 2
            P0.Y = CfWaistPt.Y - dHeight - 4
            ' Middle point of the side arc, 0.25 up in Y from the hip point.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            ' Runs before the back points are mirrored, so any change it makes to FSideWaist
            ' reaches both halves.
            LocatePtArc(FSideWaist, dpP1, FSideHip, dHeight, FSideWaist)
            ' The right half mirrors the left across X = 0, overwriting whatever
            ' GetSkirtDimensions returned for BSideWaist and BSideHip.
            BSideWaist.X = -FSideWaist.X
            BSideWaist.Y = FSideWaist.Y
            BSideHip.X = -FSideHip.X
            BSideHip.Y = FSideHip.Y
            BSideHem.X = -FSideHem.X
            BSideHem.Y = FSideHem.Y

            ' Aligning the hem X with P0 keeps the centre line between the halves vertical.
            CfHem.X = P0.X
            AddLineBP(P0, FSideWaist)
            ' Last returns the handle of the line just added, and only on success is it marked to
            ' skip XData copying.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
            ' Kept for the waistline facing call below, along with dBLength.
            dFLength = LINELENGTH(P0, FSideWaist)

            AddLineBP(P0, CfHem)
            ' Stored in udtSetting before TriangleGodet runs at the end.
            udtSetting.GodetHeight = LINELENGTH(P0, CfHem)

            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)
            ' Sweep 3 flares the hem 1 unit outward; the mirrored right half subtracts instead.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0
            AddLineBP(FSideHip, FSideHem)
            DrawHemline(FSideHem, CfHem)

            dpP0.X = -6 : dpP0.Y = CfHem.Y + 4
            gsPieceName = "Left Front"
            DrawStyleText(dpP0, 108)

            ' Seam allowances are drawn only when SeamAll is positive, and hem seam lines only for
            ' the "None" treatment.
            If udtSetting.SeamAll > 0 Then
                If udtStyleText.HemlineTreatment = "None" Then
                    DrawStraightFrontHemline(FSideHem)
                    dpP0.X = 0 : dpP0.Y = CfHem.Y - udtSetting.HemWidth
                    dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CfHem.X + udtSetting.SeamAll : dpP0.Y = CfHem.Y
                    dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                AddSeams(108, colLFront, True)
            End If

            '''''''''''''''Back
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            ' Switches to the other body side before the right half is drawn.
            giFBodySide = 1
            AddLineBP(BSideWaist, P0)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
            dBLength = LINELENGTH(P0, BSideWaist)
            AddLineBP(P0, CfHem)
            dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            FilledRectangleMarking(BSideHip)
            If udtStyle.HemlineSweep = 3 Then
                BSideHem.X = BSideHip.X - 1
            Else
                BSideHem.X = BSideHip.X
            End If
            BSideHem.Y = 0
            AddLineBP(BSideHip, BSideHem)
            DrawHemline(BSideHem, CfHem)
            dpP0.X = 6 : dpP0.Y = CfHem.Y + 4
            gsPieceName = "Right Front"
            DrawText(dpP0, 109)

            If udtSetting.SeamAll > 0 Then
                If udtStyleText.HemlineTreatment = "None" Then
                    dpP0.X = CfHem.X - udtSetting.SeamAll : dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                    dpP1.X = BSideHem.X + udtSetting.SeamAll : dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CfHem.X - udtSetting.SeamAll : dpP0.Y = BSideHem.Y
                    dpP1.X = CfHem.X - udtSetting.SeamAll : dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = BSideHem.X + udtSetting.SeamAll : dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X + udtSetting.SeamAll : dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                AddSeams(109, colLSFront, True)
            End If

            ' Both halves share the P0–CfHem line, so layer 109 is passed to SeparatePieces with
            ' an X offset of 3.
            dpP0.X = 3 : dpP0.Y = 0
            SeparatePieces(109, dpP0)

            ' Uses dHeight and both yoke edge lengths measured above, so it must follow the two
            ' halves.
            AsymmetricalYokeWaistlineFacing(dHeight, dFLength, dBLength)

            StraightDartedYokeSkirtBack()
            TriangleGodet()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
#End Region
#Region "Dress Straight Darted Skirt"
    Friend Sub DressStraightDartedSkirtFront()
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Argument order differs from GetSkirtDimensions: side waist points come first.
            GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip,
                                    FWaist, BWaist, FCwd, BCwd, FDart, BDart)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Darts are drawn only when the style asks for at least one.
            If udtStyle.NumFWaistDarts > 0 Then DressFrontWaistDarts()
            AddLineBP(CfWaistPt, FSideWaist)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)
            ' A side box pleat replaces the straight hip-to-hem side line.
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)
            If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0)
            ' The label goes half the hip width across, 4 units below the waist.
            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub DressInsetPleatsSkirtSideFront()
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip,
                            FWaist, BWaist, FCwd, BCwd, FDart, BDart)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)
            ' Unlike the straight darted front, darts are drawn whatever NumFWaistDarts is.
            DressFrontWaistDarts()

            dPanelHeight = udtSetting.KickPleatHeight
            ' The panel cannot rise above the hip; e.g. KickPleatHeight 12 with hip Y 10 gives 10.
            If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y
            ' The inset column sits at the centre-front width plus one dart; e.g. FCwd 3 and FDart
            ' 1 give X = -4.
            DartPt1.X = -(FCwd + FDart)
            AddLineBP(CfWaistPt, FSideWaist)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            dpP0.X = FSideHip.X : dpP0.Y = dPanelHeight
            AddLineBP(FSideHip, dpP0)
            dpP0.X = FSideHip.X : dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X : dpP1.Y = dPanelHeight
            AddLineBP(dpP0, dpP1)
            ' The horizontal step from the side to the inset column, e.g. from hip X 9 to -4 is
            ' 13.
            FInsetLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = DartPt1.X : dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X : dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' Overrides the hemline helper's side hem so the hem ends at the inset column.
            FSideHem.X = DartPt1.X : FSideHem.Y = 0

            DrawHemline(FSideHem, CfHem)
            gdHemLength = LINELENGTH(FSideHem, CfHem)
            If udtSetting.SeamAll > 0 Then
                ' Unlike the asymmetrical front, the straight hemline is drawn regardless of
                ' hemline treatment.
                DrawStraightFrontHemline(FSideHem)
                AddSeams(108, colLFront, True)
            End If
            If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0)
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
#End Region
End Module
