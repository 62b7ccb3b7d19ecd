Option Strict Off
Option Explicit On

Imports System.Reflection

Partial Module modSkirtStyles

    Friend Sub PuzzleSkirtFront()

        Try

            Dim MW As modStructures.Point2d
            Dim T As modStructures.Point2d
            Dim L As modStructures.Point2d
            Dim TL As modStructures.Point2d
            Dim BH As modStructures.Point2d
            Dim H As modStructures.Point2d
            Dim SD As modStructures.Point2d
            Dim LD As modStructures.Point2d
            Dim CD As modStructures.Point2d
            Dim CH As modStructures.Point2d
            Dim T2 As modStructures.Point2d
            Dim T3 As modStructures.Point2d
            Dim SD1 As modStructures.Point2d

            giFBodySide = 0

            'get the dimension
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            'calculate frong hemline shape
            Call modSkirtHemlineShapes.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            'set side hip midpoint
            FMidHip.X = FSideHip.X
            ' The midpoint is 0.25 off the side hip and serves as the middle point of the curved
            ' side waist.
            FMidHip.Y = FSideHip.Y + 0.25

            '-- front --'
            With CD
                .X = -FSideWaist.X
                .Y = FSideWaist.Y
            End With

            With SD
                .X = -FSideHip.X
                .Y = FSideHip.Y
            End With

            With LD
                .X = -FSideHip.X
                .Y = FSideHip.Y + 0.25
            End With

            With CH
                .X = -FSideHem.X
                .Y = FSideHem.Y
            End With

            ' Waist fit 3 uses straight segments; any other value uses arcs. The same choice is
            ' repeated when the edges are drawn below, and both places must agree.
            Select Case (udtStyle.WaistFit)
                Case 3
                    Call modCalculations.LocateMid(CD, SD, MW)
                Case Else
                    Call modCalculations.LocateMidArc(CD, LD, SD, MW)
            End Select

            ' For example, with CfWaistPt.X = 0 and FWaist = 7, H lies at X = 3.5, and 2 off the
            ' mirrored side hip in Y.
            With H
                .X = CfWaistPt.X + FWaist / 2
                .Y = SD.Y - 2
            End With

            Call modCalculations.LocateMid(FSideWaist, H, T)
            Call modCalculations.LocateMid(FSideHip, FSideHem, L)
            Call modCalculations.LocateMid(T, L, TL)

            '-- back --'
            With BH
                ' BH lies a third of the SD–CH distance from SD. For example, a length of 12 puts
                ' it 4 along.
                Call modCalculations.Locate(SD, CH, modCalculations.LINELENGTH(SD, CH) / 3, BH)
            End With

            With T2
                Call modCalculations.LocateMid(TL, CH, T2)
            End With

            With T3
                ' T3 lies a quarter of the TL–CH distance from CH.
                Call modCalculations.Locate(CH, TL, modCalculations.LINELENGTH(TL, CH) / 4, T3)
            End With

            With SD1
                Call modCalculations.LocateMid(FSideHem, CfHem, SD1)
            End With

            '-- front --'
            Call gActiveCAD.SetLayer(-1, 108)
            Call gActiveCAD.SetColor(-1, colLFront)

            Select Case (udtStyle.LWaist)
                Case 3, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 7
                    ' This overwrites the module field FSideWaist. T, and everything derived from
                    ' it, was located from the original side waist, while later lines use the
                    ' moved point.
                    With FSideWaist
                        .X = -(FWaist + FDart)
                    End With
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case Else
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            Select Case (udtStyle.LWaist)
                Case 3, 10
                    If (giGarmentType = 3) Then
                        If (udtStyle.ULength = 3) Then
                            ' Raising CfWaistPt also moves the section label placed from it below.
                            ' CD.Y is reset to match so the top edge stays level. The casing drawn
                            ' above used the unraised point.
                            CfWaistPt.Y = CfWaistPt.Y + udtSetting.RaiseWaist
                            CD.Y = CfWaistPt.Y
                        End If
                        Call AddLineBP(CfWaistPt, CD)
                    Else
                        Call DrawSkirtFrontCasing(CfWaistPt, CD, SD)
                    End If
                Case Else
                    Call AddLineBP(CfWaistPt, CD)
                    ' This replaces the waist length recorded in the first Select, so only the
                    ' center-front-to-CD length survives for non-casing waists.
                    gdFWaistLength = LINELENGTH(CfWaistPt, CD)
            End Select

            Select Case (udtStyle.WaistFit)
                Case 3
                    Call AddLineBP(CD, MW)
                Case Else
                    ' dpP1 is shared scratch state. It is rewritten before every use here and
                    ' again in SkirtSidePanel.
                    dpP1.X = MW.X - 0.03
                    dpP1.Y = MW.Y + 0.25
                    Call AddArcBP(CD, dpP1, MW)
            End Select

            Call AddLineBP(MW, H)
            Call AddLineBP(FSideWaist, H)

            ' Markings are repeated after each layer change so every section meeting at that point
            ' carries its own copy.
            Call CircleMarking(T)
            Call DrawDiamondMarking(H)

            Call gActiveCAD.SetLayer(-1, 109)
            Call gActiveCAD.SetColor(-1, colLSFront)
            Select Case (udtStyle.WaistFit)
                Case 3
                    Select Case udtStyle.LClosure
                        Case 15
                            Call DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            Call AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            Call FilledRectangleMarking(FSideHip)
            Call AddLineBP(FSideWaist, T)

            Call AddLineBP(T, L)
            Call AddLineBP(FSideHip, L)
            Call CircleMarking(T)
            Call RectangleMarking(TL)

            Call gActiveCAD.SetLayer(-1, 110)
            Call gActiveCAD.SetColor(-1, colLSSFront)
            Call AddLineBP(L, FSideHem)

            Call AddLineBP(TL, L)
            Call AddLineBP(TL, T2)
            Call AddLineBP(T2, SD1)
            Call AddLineBP(FSideHem, SD1)
            Call RectangleMarking(TL)
            Call FilledCircleMarking(T2)

            Call gActiveCAD.SetLayer(-1, 111)
            Call gActiveCAD.SetColor(-1, colLCFront)
            Select Case (udtStyle.WaistFit)
                Case 3
                    Call AddLineBP(MW, SD)
                Case Else
                    dpP1.X = SD.X
                    dpP1.Y = SD.Y + 0.25
                    Call AddArcBP(MW, dpP1, SD)
            End Select

            Call AddLineBP(SD, BH)
            Call AddLineBP(BH, T3)
            Call AddLineBP(TL, T3)
            Call AddLineBP(T, H)
            Call AddLineBP(H, MW)
            Call AddLineBP(TL, T)
            Call FilledRectangleMarking(SD)
            Call CircleMarking(T)
            Call RectangleMarking(TL)
            Call FilledRectangleMarking(T3)
            Call DrawDiamondMarking(H)
            Call FilledCircleMarking(T2)
            Call DrawTriangleMarking(BH)

            '-- Back piece --'
            Call gActiveCAD.SetLayer(-1, 112)
            Call gActiveCAD.SetColor(-1, colLBack)
            Call AddLineBP(BH, T3)
            Call AddLineBP(T3, CH)
            Call AddLineBP(BH, CH)
            Call FilledRectangleMarking(T3)

            Call DrawTriangleMarking(BH)

            Call gActiveCAD.SetLayer(-1, 113)
            Call gActiveCAD.SetColor(-1, colLSBack)
            Call AddLineBP(T2, SD1)
            Call AddLineBP(SD1, CH)
            Call AddLineBP(T2, CH)
            Call FilledRectangleMarking(T3)
            Call FilledCircleMarking(T2)

            'add seams
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(108, colLFront, True)
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(109, colLSFront, True)
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(110, colLSSFront, True)
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(111, colLCFront, True)
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(112, colLBack, True)
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(113, colLSBack, True)

            'add text
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Section 1"
            Call modText.DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = FSideHip.Y + 1
            gsPieceName = "Section 2"
            Call modText.DrawText(dpP0, 109)

            dpP0.X = H.X
            dpP0.Y = H.Y - 2
            gsPieceName = "Section 3"
            Call modText.DrawText(dpP0, 111)

            dpP0.X = FSideHem.X + 3
            dpP0.Y = FSideHem.Y + 5
            gsPieceName = "Section 4"
            Call modText.DrawText(dpP0, 110)

            dpP0.X = T2.X
            dpP0.Y = T2.Y - 3
            gsPieceName = "Section 6"
            Call modText.DrawText(dpP0, 113)

            dpP0.X = T3.X + 1
            dpP0.Y = T3.Y + 1
            gsPieceName = "Section 6"
            Call modText.DrawText(dpP0, 112)


            'add cutting line marks
            dpP0.X = 0
            dpP0.Y = 10
            Call modMarkings.SeparatePieces(108, dpP0)

            dpP0.X = -6
            dpP0.Y = 3
            Call modMarkings.SeparatePieces(109, dpP0)

            dpP0.X = 0
            dpP0.Y = 3
            Call modMarkings.SeparatePieces(111, dpP0)

            dpP0.X = -6
            dpP0.Y = -4
            Call modMarkings.SeparatePieces(110, dpP0)

            dpP0.X = 6
            dpP0.Y = -4
            Call modMarkings.SeparatePieces(112, dpP0)

            dpP0.X = 0
            dpP0.Y = -4
            Call modMarkings.SeparatePieces(113, dpP0)


        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub SidePanelSkirtFront()

        Try

            'set layer and color
            Call gActiveCAD.SetLayer(-1, 108)
            Call gActiveCAD.SetColor(-1, colLFront)

            'get the dimensions
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            'calculate the front hemline shapes
            Call modSkirtHemlineShapes.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' The front side moves by half the panel width and the back moves the other half the
            ' opposite way. For example, a panel width of 4 gives 2 + 2, and the full 4 comes back
            ' as the separate side panel.
            FSideWaist.X = FSideWaist.X + (udtSetting.PantPanelWidth / 2)
            FSideHip.X = FSideHip.X + (udtSetting.PantPanelWidth / 2)
            FSideHem.X = FSideHem.X + (udtSetting.PantPanelWidth / 2)

            'set side hip midpoint
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            'draw center front waistline
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            'draw seams
            Call SkirtFrontSeams(CfWaistPt, CfHem)
            ' Half the panel is added back so the recorded front waist still includes the panel's
            ' share. For example, a 6 waist line plus 4 / 2 gives 8.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist) + (udtSetting.PantPanelWidth / 2)

            'draw side waist
            Select Case udtStyle.WaistFit
                Case 3
                    Call AddLineBP(FSideWaist, FSideHip)
                    dFSideseamLength = LINELENGTH(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
                    dFSideseamLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)
            End Select

            'draws side hip
            Call FilledRectangleMarking(FSideHip)

            'draw side seams
            If udtStyle.SsBoxPleat = True Then
                Call DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
                ' The side seam length is accumulated from waist to hip plus hip to hem. The side
                ' panel's height is built from this total.
                dFSideseamLength = dFSideseamLength + LINELENGTH(FSideHip, FSideHem)
            End If

            'draws hemline
            Call SkirtFrontHemShapes(CfHem, FSideHem)

            'add seams
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

            'add text
            dpP0.X = -2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, 108)

            'add front leg slit/box pleat
            If udtStyle.FKickPleat = True Then Call DrawFrontKickPleat(0)

        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub SidePanelSkirtBack()

        'set layer and color
        Call gActiveCAD.SetLayer(-1, 112)
        Call gActiveCAD.SetColor(-1, colLBack)

        'get the dimensions
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        'calculate the back hemline shapes
        Call modSkirtHemlineShapes.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BSideWaist.X = BSideWaist.X - (udtSetting.PantPanelWidth / 2)
        BSideHip.X = BSideHip.X - (udtSetting.PantPanelWidth / 2)
        BSideHem.X = BSideHem.X - (udtSetting.PantPanelWidth / 2)

        'set side hip midpoint
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        'draw center back waistline
        Select Case udtStyle.LWaist
            Case 3, 10
                Call modWaistCasings.DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                Call AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        'draw seams
        Call SkirtBackSeams(CbWaistPt, CbHem)
        ' Half the panel is added back, as on the front, so the back waist length includes the
        ' panel's share.
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist) + (udtSetting.PantPanelWidth / 2)

        'draw side waist
        Select Case udtStyle.WaistFit
            Case 3
                Call AddLineBP(BSideWaist, BSideHip)
                dBSideseamLength = LINELENGTH(BSideWaist, BSideHip)
            Case Else
                Call AddArcBP(BSideWaist, BMidHip, BSideHip)
                dBSideseamLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHip)
        End Select

        'draw side hip
        If udtStyle.SsBoxPleat = True Then
            Call DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            Call AddLineBP(BSideHip, BSideHem)
            dBSideseamLength = dBSideseamLength + LINELENGTH(BSideHip, BSideHem)
        End If
        Call FilledRectangleMarking(BSideHip)

        'draws hemline
        Call SkirtBackHemShapes(CbHem, BSideHem)

        'add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

        'add box/kick pleat
        If udtStyle.BKickPleat = True Then Call DrawBackKickPleat(0)

        'add text
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' The offset is measured from the unshifted front side hip, less the full panel width.
        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(112, dpP0)


        ' FSideHip was reloaded by GetSkirtDimensions above, so it is not shifted by half the
        ' panel width here. FSideHem still holds the value left from the last front hemline
        ' calculation. The panel only reads its Y.
        Call SkirtSidePanel(FSideHip, FSideHem)

    End Sub

    ''' <summary>
    ''' These parameters hide the module fields of the same names. BSideHip further down is still
    ''' the module field, already shifted in SidePanelSkirtBack.
    ''' </summary>
    Friend Sub SkirtSidePanel(ByVal FSideHip As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d)

        'draw front side panel extension
        Call gActiveCAD.SetLayer(-1, 113)
        Call gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = FSideHip.X
        ' The top edge sits at a Y equal to the front side seam length stored by
        ' SidePanelSkirtFront. If that sub has not run, the field is still 0. With a box-pleated
        ' side seam, the value covers only waist to hip.
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = dFSideseamLength
        Select Case udtStyle.LWaist
            Case 3, 10
                Select Case giGarmentType
                    Case 3
                        If (udtStyle.ULength = 3) Then
                            Call EmpireSidePanel(dpP0, dpP0, dpP1)
                        Else
                            Call DrawSkirtBackCasing(dpP0, dpP1, BSideHip)
                        End If
                    Case Else
                        Call DrawSkirtBackCasing(dpP0, dpP1, BSideHip)
                End Select
            Case Else
                Call AddLineBP(dpP1, dpP0)
        End Select


        Call gActiveCAD.SetLayer(-1, 113)
        Call gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHem.Y
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = FSideHem.Y
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHem.Y
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = FSideHem.Y
        ' Hem shape 1 draws a shaped hem; every other value gives a straight edge.
        If udtStyle.HemShape <> 1 Then
            Call AddLineBP(dpP0, dpP1)
        Else
            Call DrawHemline(dpP0, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(113, colLSBack, True)
            ' Hem allowance lines are drawn only for a straight hem. They run SeamAll beyond each
            ' panel side and rise HemWidth from the hem line, then a cross line closes them at
            ' that height.
            If (udtStyleText.HemShape = "Straight") Then
                dpP0.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FSideHip.X + udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHip.X + udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FSideHip.X + udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)

            End If
        End If

        'add text
        dpP0.X = FSideHip.X - (udtSetting.PantPanelWidth - 1)
        dpP0.Y = FSideWaist.Y - 5
        gsPieceName = "Side Panel"
        Call modText.DrawText(dpP0, 113)

        ' The side panel is offset by one panel width in X for the cutting layout.
        dpP0.X = -(udtSetting.PantPanelWidth)
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(113, dpP0)

    End Sub

End Module
