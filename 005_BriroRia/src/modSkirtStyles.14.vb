' Drafts skirt pattern pieces on the active CAD drawing, one public routine per style, each
' working in the same order. It picks a layer and colour, fills the shared module-level points
' (waist, hip and hem corners) from measurements and settings, and draws outline lines and arcs
' through them. Allowances are added with AddSeams only when udtSetting.SeamAll is above zero, and
' the label goes on after that. SeparatePieces then moves the finished layer out of the way. The
' same layer number is passed to SetLayer, AddSeams, DrawText and SeparatePieces, so each piece is
' handled as one layer. Scratch points such as dpP0 and dpP1 are shared and overwritten
' constantly, so each use sets both coordinates just before the call that reads them.
Option Strict Off
Option Explicit On

Imports PLU2007.LIBApplication
Partial Module modSkirtStyles


    '--------------------------------------------------------------------------------------------------------
    Friend Sub DressInsetPleatsSkirtSideBack()
        ' The back piece goes on layer 112. Every later call in this routine that takes a layer
        ' number uses that same number.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, _
        FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)

        ' Fills CbHem and BSideHem. BSideHem is overwritten further down once the inset line is
        ' known, so only the centre-back hem from here survives.
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        DressBackWaistDarts()

        ' Puts the dart point's X half a dart past the centre-back width, measured from
        ' -gdBodyWidth. Example: body width 20, BCwd 4, BDart 1 gives -(20 - 4.5) = -15.5.
        BDartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))

        AddLineBP(CbWaistPt, BSideWaist)
        ' The control point sits 0.25 above the hip on the same X, so the side seam curves in from
        ' the waist and reaches the hip from straight above.
        dpP1.X = BSideHip.X
        dpP1.Y = (BSideHip.Y + 0.25)
        AddArcBP(BSideWaist, dpP1, BSideHip)
        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        AddLineBP(BSideHip, dpP0)

        ' The side seam stops at dPanelHeight. From there the outline turns across to the dart X
        ' and runs down to y = 0, which leaves the space that SideseamInsetPanel fills.
        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        AddLineBP(dpP0, dpP1)
        ' The horizontal run from the side seam to the dart line is kept in BInsetLength for the
        ' inset panel.
        BInsetLength = LINELENGTH(dpP0, dpP1)
        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        BSideHem.X = BDartPt1.X
        BSideHem.Y = 0
        DrawHemline(CbHem, BSideHem)
        ' The recorded back hem length includes gdBHemlineExt, not just the drawn hem from centre
        ' back to the inset edge.
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0.0# Then
            DrawStraightBackHemline(BSideHem)
            AddSeams(112, colLBack, True)
        End If

        ' The kick pleat is drawn only when the closure code is 4 and BKickPleat is set. It is
        ' drawn after the allowances are added.
        Select Case udtStyle.LClosure
            Case 4
                If udtStyle.BKickPleat Then
                    DrawBackKickPleat(0)
                End If
        End Select
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' The offset depends on the front inset width plus seven pleat widths. Example:
        ' FInsetLength 6 and PleatWidth 1.5 move the back by -16.5 in X.
        dpP0.X = -(FInsetLength + 7.0# * udtSetting.PleatWidth)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        ' The inset panel is built only after the back has been labelled and moved.
        SideseamInsetPanel()
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Friend Sub InsetPanelPullOnSkirtFront()
        Try
            Dim YokeSide As modStructures.Point2d
            Dim YokeBottom As modStructures.Point2d

            ' The front skirt uses layer 108 and the yoke uses 131. The code switches between them
            ' so each outline lands on its own layer.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' If the yoke depth goes below the hip, it is clamped to one unit above the hip depth.
            ' The new value is written back into udtSetting, so later readers see the reduced
            ' depth.
            If udtSetting.LYokeDepth > udtSetting.HipDepth Then udtSetting.LYokeDepth = udtSetting.HipDepth - 1
            CfHem.X = 0
            ' The centre-front hem drops below y = 0 by CfExtension, while the side hem stays at
            ' 0.
            CfHem.Y = -udtSetting.CfExtension
            FSideHem.X = FSideWaist.X
            FSideHem.Y = 0
            YokeBottom.X = 0
            YokeBottom.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            ' YokeSide is placed LYokeDepth - 2 along the side line from waist to hem. This makes
            ' the side of the yoke two units shorter than its centre-front depth.
            Locate(FSideWaist, FSideHem, udtSetting.LYokeDepth - 2.0#, YokeSide)

            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            DrawCF(CfWaistPt, YokeBottom)

            ' A level waist, with CF and side at the same height, is drawn as a line. Otherwise it
            ' is drawn as an arc through a point three units in from CF. Either way gdFWaistLength
            ' stores the drawn length.
            If CfWaistPt.Y = FSideWaist.Y Then
                AddLineBP(CfWaistPt, FSideWaist)
                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Else
                dpP1.X = CfWaistPt.X - 3
                dpP1.Y = CfWaistPt.Y
                AddArcBP(CfWaistPt, dpP1, FSideWaist)
                gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
            End If

            AddLineBP(FSideWaist, YokeSide)
            dpP0.X = YokeBottom.X - 0.25#
            dpP0.Y = YokeBottom.Y
            AddArcBP(YokeBottom, dpP0, YokeSide)
            dpP0.X = -2.0#
            dpP0.Y = (YokeBottom.Y + 2.0#)
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)

            If udtSetting.SeamAll > 0.0# Then
                ' These CF markings extend SeamAll above the waist and below the yoke bottom, on
                ' the yoke layer.
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = YokeBottom.Y - udtSetting.SeamAll
                DrawCF(YokeBottom, dpP0)
                ' The yoke allowances are added before switching back to layer 108, so the yoke
                ' layer holds only yoke geometry when AddSeams runs.
                AddSeams(131, colYFront, True)
            End If

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            DrawCF(CfHem, YokeBottom)

            If udtSetting.SeamAll > 0.0# Then
                dpP0.X = YokeBottom.X
                dpP0.Y = YokeBottom.Y + udtSetting.SeamAll
                DrawCF(dpP0, YokeBottom)
                ' The front CF marking runs HemWidth below the hem rather than SeamAll.
                dpP0.Y = CfHem.Y - udtSetting.HemWidth
                DrawCF(dpP0, CfHem)
            End If

            ' The yoke bottom curve is drawn a second time on the front layer, so both pieces
            ' carry the shared seam.
            dpP0.X = YokeBottom.X - 0.25#
            dpP0.Y = YokeBottom.Y
            AddArcBP(YokeBottom, dpP0, YokeSide)

            AddLineBP(YokeSide, FSideHem)

            SkirtFrontHemShapes(CfHem, FSideHem)

            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, True)

            dpP0.X = -6.0#
            dpP0.Y = (YokeBottom.Y - 2)
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            ' Only the yoke layer is moved here, three units up. The front stays where it was
            ' drawn.
            dpP0.X = 0
            dpP0.Y = 3
            SeparatePieces(131, dpP0)
        Catch excError As Exception
            ' Reports the failing routine by name to GeneralError.
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ThisMethod, excError)
        End Try
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Friend Sub NineteenEarlySkirt()
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        Dim dFExtension As Double = 0.0#
        ' dFExtension is filled but not used afterwards. Only BExtension shapes the back.
        GetExtensions(dFExtension, BExtension)
        ' FHip is half the eased hip, and the width is that times SkirtGathers. Example: hip 38
        ' plus ease 2 gives 20, and with gathers of 1.5 the centre back lands at X = -30.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
        CfWaistPt.X = 0
        ' The waist is raised by RaiseWaist above y = 0 and the hem sits SkirtFinLength below it.
        CfWaistPt.Y = udtSetting.RaiseWaist
        CbWaistPt.X = -(FHip * udtSetting.SkirtGathers)
        CbWaistPt.Y = udtSetting.RaiseWaist
        CfHem.X = 0
        CfHem.Y = -udtSetting.SkirtFinLength
        CbHem.X = CbWaistPt.X
        CbHem.Y = -udtSetting.SkirtFinLength

        AddLineBP(CbWaistPt, CfWaistPt)
        AddLineBP(CfWaistPt, CfHem)
        Select Case udtStyle.LClosure
            ' Closure code 6 marks the centre back and adds an extension strip BExtension wide,
            ' closed at top and bottom. Other closures get a plain back edge.
            Case 6
                DrawCB(CbWaistPt, CbHem)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                AddLineBP(dpP0, CbWaistPt)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbHem.Y
                AddLineBP(dpP0, CbHem)
            Case Else
                AddLineBP(CbWaistPt, CbHem)
        End Select
        ' A rectangle marking is placed HipDepth along the back edge from the waist.
        Locate(CbWaistPt, CbHem, udtSetting.HipDepth, dpP0)
        RectangleMarking(dpP0)
        LegLength = LINELENGTH(CfHem, CbHem)
        dpP1.X = CbHem.X + 1
        dpP1.Y = CbHem.Y
        ' Both hem arcs meet halfway across at a point dropped by half the train length. Each arc
        ' leaves its corner through a point one unit inward along the hem.
        dpP2.X = CbHem.X + LegLength / 2
        dpP2.Y = -(udtSetting.SkirtFinLength + udtSetting.TrainLength / 2)
        AddArcBP(CbHem, dpP1, dpP2)
        dpP1.X = CfHem.X - 1
        dpP1.Y = CfHem.Y
        AddArcBP(CfHem, dpP1, dpP2)

        ' AddSeams is called with False here, unlike most other pieces in this module.
        If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, False)
        ' The waist lengths are quarter eased waist values, not lengths measured from the drawn
        ' outline.
        gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        gdBWaistLength = gdFWaistLength
        dpP0.X = -15
        dpP0.Y = -5
        gsPieceName = "Skirt Front/Back"
        DrawText(dpP0, 108)
        dpP0.X = 0
        dpP0.Y = -10
        SeparatePieces(108, dpP0)
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Friend Sub GatheredSkirtWithTrain()
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        ' The waist and hem corners returned here are overwritten just below. Only the other
        ' outputs of GetSkirtDimensions are kept.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' The half width is the gathered half waist. Example: waist 28 with gathers 2 gives 28, so
        ' the back sits at X = -28 and the side hem point at X = -14.
        Dim dEnd1 As Double = udtSetting.SkirtGathers * udtMeas.WaistCir / 2
        CfWaistPt.X = 0
        ' The waist is placed SkirtFinLength above the front hem at y = 0. The back hem drops a
        ' further TrainLength below, which forms the train.
        CfWaistPt.Y = udtSetting.SkirtFinLength
        CbWaistPt.X = -dEnd1
        CbWaistPt.Y = CfWaistPt.Y
        CfHem.X = 0
        CfHem.Y = 0
        CbHem.X = -dEnd1
        CbHem.Y = -udtSetting.TrainLength
        FSideHem.X = -dEnd1 / 2
        FSideHem.Y = CfHem.Y
        'Draw waist line and front/back hem heights from the waist and hem
        AddLineBP(CfWaistPt, CbWaistPt)
        DrawMarkings(CfWaistPt, CfHem)

        If udtSetting.SeamAll > 0.0# Then
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
            DrawMarkings(CfWaistPt, dpP0)
            dpP0.X = CfHem.X
            dpP0.Y = CfHem.Y - udtSetting.SeamAll
            DrawMarkings(CfHem, dpP0)
        End If
        'Draw the centre back seam
        AddLineBP(CbWaistPt, CbHem)

        AddLineBP(CfHem, FSideHem)

        ' With a train, the hem from the side point to the centre back is two arcs meeting at
        ' their midpoint, each starting through a point 0.25 along the hem level. With no train it
        ' stays a straight line.
        If udtSetting.TrainLength > 0 Then
            'Draw the side pieces equal length slightly rounded
            LocateMid(FSideHem, CbHem, P0)
            dpP0.X = CbHem.X + 0.25
            dpP0.Y = CbHem.Y
            AddArcBP(CbHem, dpP0, P0)
            dpP0.X = FSideHem.X - 0.25
            dpP0.Y = FSideHem.Y
            AddArcBP(FSideHem, dpP0, P0)
        Else
            AddLineBP(FSideHem, CbHem)
        End If
        dpP0.X = CfWaistPt.X - 4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)
        If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, True)
        dpP0.X = 0
        ' The piece is moved down by 1.25 times the finished length.
        dpP0.Y = -(udtSetting.SkirtFinLength * 1.25)
        SeparatePieces(108, dpP0)
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Friend Sub ScarfHemSkirtFront()
        Try
            ' Dimensions are loaded only for garment types 3 and 8. For any other type the shared
            ' points keep the values they already held.
            Select Case giGarmentType
                Case 3
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, _
                    CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                    FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            ' No layer or colour is set in this routine, so it draws on whatever layer the caller
            ' left active.
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' FMidHip starts as a direction point. Locate then overwrites it with the point
            ' SkirtFinLength - FlareDepth along the line from the side waist toward it.
            FMidHip.X = -(FWaist * 2)
            FMidHip.Y = udtSetting.SkirtFinLength * 0.33
            Locate(FSideWaist, FMidHip, udtSetting.SkirtFinLength - udtSetting.FlareDepth, FMidHip)
            FSideHem.X = FMidHip.X

            Select Case udtStyle.LWaist
                Case 8
                    DrawElasticFrontSkirtDarts(FSideWaist, _
                    RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case 3
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 7
                    ' Waist style 7 has no darts and widens the waist by the dart amount. The
                    ' default case with no dart count uses FWaist alone.
                    FSideWaist.X = -(FWaist + FDart)
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case Else
                    If udtStyle.NumFWaistDarts = 1 Then
                        DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        DrawThreeFrontSkirtDarts()
                    Else
                        FSideWaist.X = -FWaist
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
            End Select

            ' With no flare the side seam runs straight from waist to hem. With a positive flare
            ' it breaks at FMidHip, which gets a rectangle marking, and the hem is shaped rather
            ' than straight.
            If udtSetting.FlareDepth = 0 Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddLineBP(FSideWaist, FMidHip)
            End If
            If udtSetting.FlareDepth > 0 Then
                AddLineBP(FMidHip, FSideHem)
                RectangleMarking(FMidHip)
            End If

            If udtSetting.FlareDepth > 0 Then
                SkirtFrontHemShapes(CfHem, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If

            If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, True)

            dpP0.X = -6.0#
            dpP0.Y = (CfWaistPt.Y - 4)
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch excError As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ThisMethod, excError)
        End Try
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Friend Sub ScarfHemSkirtBack()

        ' As on the front, only garment types 3 and 8 load dimensions.
        Select Case giGarmentType
            Case 3
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, _
                CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case 8
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LWaist
            Case 8
                DrawElasticBackSkirtDarts(BSideWaist)
            Case 3
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 4
                ' Back X values are offsets from -gdBodyWidth, so a larger BWaist moves the side
                ' waist toward zero. Waist style 4 includes the dart amount in that width.
                BSideWaist.X = -(gdBodyWidth - (BWaist + BDart))
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        DrawOneBackSkirtDart()
                    Case 2
                        DrawTwoBackSkirtDarts()
                    Case 3
                        DrawThreeBackSkirtDarts()
                    Case Else
                        BSideWaist.X = -(gdBodyWidth - BWaist)
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End Select
        End Select

        ' The back mid-hip follows the same rule as the front. X starts at twice BWaist from
        ' -gdBodyWidth, and Locate then sets the point SkirtFinLength - FlareDepth from the side
        ' waist.
        BMidHip.X = -(gdBodyWidth - BWaist * 2)
        BMidHip.Y = udtSetting.SkirtFinLength * 0.33
        Locate(BSideWaist, BMidHip, udtSetting.SkirtFinLength - udtSetting.FlareDepth, BMidHip)
        BSideHem.X = BMidHip.X

        If udtSetting.FlareDepth = 0 Then
            AddLineBP(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BMidHip)
        End If
        If udtSetting.FlareDepth > 0 Then
            AddLineBP(BMidHip, BSideHem)
            RectangleMarking(BMidHip)
        End If
        If udtSetting.FlareDepth > 0 Then
            SkirtBackHemShapes(CbHem, BSideHem)
        Else
            AddLineBP(CbHem, BSideHem)
        End If

        If udtSetting.SeamAll > 0.0# Then AddSeams(112, colLBack, True)

        ' The back kick pleat here depends only on BKickPleat, with no closure check.
        If udtStyle.BKickPleat Then
            DrawBackKickPleat(0)
        End If
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        ' The back is moved left by three times the front waist width.
        dpP0.X = -(FWaist * 3)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Friend Sub StraightXDartSkirtFront()
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType
                Case 3
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, _
                                            CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, _
                                            FDart, BDart)
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                                       FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                       FDart, BDart)
            End Select

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            FMidHip.X = FSideHip.X
            ' The side seam curves from the waist to the hip through a point 0.25 above the hip on
            ' the same X.
            FMidHip.Y = FSideHip.Y + 0.25#
            AddArcBP(FSideWaist, FMidHip, FSideHip)

            If giGarmentType = 1 Then
                dpP0.X = 0
                dpP0.Y = FSideHip.Y
                gsPieceName = "Hip Line"
                DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)
            End If

            FilledRectangleMarking(FSideHip)
            ' With a side box pleat, the hip-to-hem side is drawn by the pleat routine instead of
            ' as a plain line.
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)
            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If
            ' Closure code 15 adds side buttons. The placket is chosen by comparing the style name
            ' text.
            If udtStyle.LClosure = 15 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            If udtStyleText.LStyle = "Side Placket" Then FrontSideseamPlacket(FSideWaist, FSideHem)

            ' Seated figures get both a crotch tuck and a front hip dart.
            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)

            If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, True)

            dpP0.X = -6.0#
            dpP0.Y = (CfWaistPt.Y - 4)
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            ' The front kick pleat is drawn after the allowances and the label.
            If udtStyle.FKickPleat Then
                DrawFrontKickPleat(0)
            End If
        Catch excError As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ThisMethod, excError)
        End Try
    End Sub
    '-------------------------------------------------------------------------------------------------------------
    Friend Sub SlashWaistSkirt()

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
        FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' FHip is the front hip width from X = 0. BHip is the back hip width measured from
        ' -gdBodyWidth.
        FHip = Math.Abs(FSideHip.X)
        BHip = gdBodyWidth - Math.Abs(BSideHip.X)

        Dim BLeft As modStructures.Point2d
        BLeft.X = 0
        BLeft.Y = 0
        Dim FLeft As modStructures.Point2d
        FLeft.X = 0
        ' The outline is a rectangle 2L + (FHip + BHip) wide and 2L tall, where L is the finished
        ' length. Example: L 30 and hips 20 and 20 give a rectangle 100 by 60.
        FLeft.Y = udtSetting.SkirtFinLength * 2
        Dim FRight As modStructures.Point2d
        FRight.X = (udtSetting.SkirtFinLength * 2 + (FHip + BHip))
        FRight.Y = 0
        Dim BRight As modStructures.Point2d
        BRight.X = (udtSetting.SkirtFinLength * 2 + (FHip + BHip))
        BRight.Y = udtSetting.SkirtFinLength * 2
        Dim FLegPt As modStructures.Point2d
        ' The leg points sit L in from each side at mid-height. In the example they are at (30,
        ' 30) and (70, 30), so LegLength is 40.
        FLegPt.X = udtSetting.SkirtFinLength
        FLegPt.Y = udtSetting.SkirtFinLength
        Dim BLegPt As modStructures.Point2d
        BLegPt.X = (udtSetting.SkirtFinLength + (FHip + BHip))
        BLegPt.Y = udtSetting.SkirtFinLength

        AddLineBP(BLeft, FLeft)
        ' Takes the handle of the line just drawn. If that succeeds, only this first edge is
        ' flagged with SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If
        AddLineBP(FLeft, BRight)
        AddLineBP(BRight, FRight)
        AddLineBP(FRight, BLeft)
        DrawMarkings(FLegPt, BLegPt)
        LegLength = LINELENGTH(FLegPt, BLegPt)
        ' BLeft is reused to hold the midpoint between the leg points. In the example that is (50,
        ' 30).
        LocateMid(FLegPt, BLegPt, BLeft)
        ' Both leg points are recomputed from that midpoint using half the leg length and a 45
        ' degree angle, and a second marking is drawn between them.
        LinePt(BLeft, FLegPt, LegLength / 2, DEG2RAD(45), FLegPt)
        LinePt(BLeft, BLegPt, LegLength / 2, DEG2RAD(45), BLegPt)
        DrawMarkings(FLegPt, BLegPt)
        ' Allowances use False here, as in NineteenEarlySkirt.
        If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, False)

        dpP0.X = udtSetting.SkirtFinLength
        dpP0.Y = udtSetting.SkirtFinLength / 2
        gsPieceName = "Slash Waist Skirt"
        DrawStyleText(dpP0, 108)

        ' The piece is moved five units to the right.
        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(108, dpP0)
    End Sub
End Module
