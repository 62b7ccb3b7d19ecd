' modNecklineClosuresBack routines of modNecklineClosuresBack.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On
Imports System.Math

Partial Module modNecklineClosuresBack

    ''' <summary>
    ''' Draws a closed (folded) center back. Component 2 gets a CB spanning both seam allowances.
    ''' Otherwise the outline depends on style and neckline; folded backs are tagged as mirror lines
    ''' and labelled, and the routine finishes by recording the CB pleat point at the neck.
    ''' </summary>
    Friend Sub DrawBackNoClosure(ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d, ByVal HemAllowance As Double)
        Dim blnAllow As Boolean = True

        ' For a yoke split the CB runs from SeamAll below the hem to SeamAll above the neck, so it
        ' crosses both allowances.
        If giComponentFlag = 2 Then ' Drawing yoke splits
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.SeamAll
            dpP1.X = CbNeckPt.X
            dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
            DrawCB(dpP0, dpP1)
            'Create CB Text
            dpP0.X = CbNeckPt.X + 0.125
            dpP0.Y = CbNeckPt.Y - 0.25
            DrawCBText(dpP0)
        Else

            ' These styles get a plain outline with no CB marking, label or seam marks. Leotard
            ' leg style 5 draws it from the hem upward.
            If giGarmentType = 5 Or udtStyleText.UStyle = "Jumpsuit" Or udtStyleText.UStyle = "Playsuit" Then
                AddLineBP(CbNeckPt, CbHem)
            ElseIf udtStyleText.UStyle = "Leotard" And udtStyle.LeotardLegStyle = 5 Then
                AddLineBP(CbHem, CbNeckPt)
            Else
                ' Necklines 7 and 14 clamp the ByVal neck point. If Cb - BNeckDepth falls below
                ' the hem, the neck goes 1 above the hem; otherwise a depth under 3 places it at
                ' Cb - 3. For example, Cb 16, depth 2 and hem 5 give a neck at 13. The exit after
                ' the hem marks skips the label, fold text and pleat point.
                Select Case udtStyle.BNeckline
                    Case 7, 14
                        If udtMeas.Cb - udtSetting.BNeckDepth < CbHem.Y Then
                            CbNeckPt.Y = CbHem.Y + 1
                        ElseIf udtSetting.BNeckDepth < 3 Then
                            CbNeckPt.Y = udtMeas.Cb - 3
                        End If
                        AddLineBP(CbNeckPt, CbHem)
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                        Exit Sub
                End Select
                ' Without a kick pleat, the bustier with UClosure 11 or 12 gets a plain line.
                ' Other cases get a CB marking, and when there is no box pleat the last entity's
                ' handle is fetched and tagged as a mirror line, but only if Last succeeded.
                Select Case udtStyle.BKickPleat
                    Case False
                        Select Case udtStyle.UClosure
                            Case 11, 12
                                If giGarmentType = 3 Then 'Bustier
                                    AddLineBP(CbNeckPt, CbHem)
                                Else
                                    DrawCB(CbNeckPt, CbHem)
                                End If

                            Case Else
                                DrawCB(CbNeckPt, CbHem)
                                If Not udtStyle.CbBoxPleat Then
                                    bReturnVal = gActiveCAD.Last(glEHandle0)
                                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                                End If
                        End Select
                    Case True
                        AddLineBP(CbNeckPt, CbHem)
                End Select
                'Create CB Text
                dpP0.X = -(gdBodyWidth - 0.125)
                dpP0.Y = CbNeckPt.Y - 1
                DrawCBText(dpP0)
                ' The place-on-fold label goes 1 above the hem, 0.25 inside the CB. It is skipped
                ' for a kick pleat, a box pleat and the bustier case.
                Select Case udtStyle.BKickPleat
                    Case True
                    Case False
                        Select Case udtStyle.UClosure
                            Case 11, 12
                                If giGarmentType <> 3 Then  'Not bustier
                                    dpP0.X = -(gdBodyWidth - 0.25)
                                    dpP0.Y = CbHem.Y + 1
                                    DrawPlaceOnFoldText(dpP0, gdRAngle)
                                End If
                            Case Else
                                If Not udtStyle.CbBoxPleat Then
                                    dpP0.X = -(gdBodyWidth - 0.25)
                                    dpP0.Y = CbHem.Y + 1
                                    DrawPlaceOnFoldText(dpP0, gdRAngle)
                                End If
                        End Select
                End Select


                ' The CB extends SeamAll above the neck except for type 5, box or kick pleats, and
                ' the asymmetrical hem (HemShape 2).
                If udtSetting.SeamAll > 0 Then
                    Select Case giGarmentType
                        Case 5 'Do Nothing for Pantyhose
                        Case Else
                            If Not udtStyle.CbBoxPleat And Not udtStyle.BKickPleat And Not udtStyle.HemShape = 2 Then
                                dpP1.X = CbHem.X
                                dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                                DrawCB(CbNeckPt, dpP1)
                            End If
                    End Select

                    ' With no hemline treatment, shaped hems 1, 4 and 6 extend the CB below the
                    ' hem by HemAllowance, skipping kick pleats and type 5, while other shapes
                    ' extend it by SeamAll. With a treatment, a seam mark of length SeamAll is
                    ' drawn instead.
                    If udtStyleText.HemlineTreatment = "None" Then
                        If Not udtStyle.CbBoxPleat Then
                            Select Case udtStyle.HemShape
                                Case 1, 4, 6 'Slashed, Rounded, Pointed
                                    If Not udtStyle.BKickPleat And giGarmentType <> 5 Then
                                        dpP1.X = CbHem.X
                                        dpP1.Y = CbHem.Y - HemAllowance 'Use Hem Allowance
                                        DrawCB(CbHem, dpP1)
                                    End If
                                Case Else
                                    dpP1.X = CbHem.X
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    DrawCB(CbHem, dpP1)
                            End Select
                        End If
                    Else
                        If Not udtStyle.CbBoxPleat Then
                            dpP1.X = CbHem.X
                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                            DrawHemlineSeam(CbHem, dpP1)
                        End If
                    End If
                End If

                ' The pleat reference sits half a pleat width outside the CB: width 9 and pleat 2
                ' give X = -10.
                gdpCbPleatAtNeck.X = -(gdBodyWidth + udtSetting.PleatWidth / 2)
                gdpCbPleatAtNeck.Y = CbNeckPt.Y
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zipper back: the CB is a plain outline rather than a fold marking, so no mirror tag or
    ''' place-on-fold text is added. Component 2 draws only that line. Necklines 7 and 14 use the
    ''' same neck clamp and early exit as DrawBackNoClosure.
    ''' </summary>
    Friend Sub DrawBackZipperClosure(ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d, ByVal HemAllowance As Double)

        If giComponentFlag = 2 Then
            AddLineBP(CbNeckPt, CbHem)
        Else
            Select Case udtStyle.BNeckline
                Case 7, 14
                    If udtMeas.Cb - udtSetting.BNeckDepth < CbHem.Y Then
                        CbNeckPt.Y = CbHem.Y + 1
                    ElseIf udtSetting.BNeckDepth < 3 Then
                        CbNeckPt.Y = udtMeas.Cb - 3
                    End If
                    AddLineBP(CbNeckPt, CbHem)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = CbHem.X - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbHem.X - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CbHem.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

                    Exit Sub
            End Select
            AddLineBP(CbNeckPt, CbHem)

            ' BClosure 2 places a circle marking Cb/2 along the CB from the neck (Cb 16 puts it 8
            ' down). BClosure is read even when the routine was reached through UClosure.
            If udtStyle.BClosure = 2 Then  'Zipper Location Circle
                Locate(CbNeckPt, CbHem, udtMeas.Cb / 2, P0)
                CircleMarking(P0)
            End If

            ' For a "Fitting Top" the seam-allowance strip beside the CB is outlined: a vertical
            ' line at CbHem.X - SeamAll from hem to neck, closed by lines at the neck and hem.
            If giGarmentType = 1 Then 'Tops
                If udtStyleText.UStyle = "Fitting Top" Then
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbNeckPt.Y
                    DrawCB(dpP0, dpP1)

                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbNeckPt.Y
                    DrawCB(dpP0, CbNeckPt)

                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y
                    DrawCB(CbHem, dpP1)
                End If
            End If
            'Create CB Text
            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = CbNeckPt.Y - 1
            DrawCBText(dpP0)

            ' Hem seam marks are skipped for type 1. Type 3 gets them only at ULength 0, type 5
            ' never gets them, and every other type gets the same two marks.
            If udtSetting.SeamAll > 0 Then
                If Not giGarmentType = 1 Then
                    If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll 'Asymmetrical Hem
                    If giGarmentType = 3 And udtStyle.ULength = 0 Then  'Bustier
                        dpP0.X = CbNeckPt.X - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbHem.X - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    Else
                        If giGarmentType <> 3 And giGarmentType <> 5 Then
                            dpP0.X = CbNeckPt.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = CbNeckPt.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Module
