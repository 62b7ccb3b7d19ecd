' modSkirtStyles routines of modSkirtStyles.4.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modSkirtStyles

    Friend Sub SkirtBackSeamsDresses(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)
        Dim dExtra As Double

        GetExtensions(FExtension, BExtension)

        ' dExtra is how far the top of a center-back box pleat rises above the waist. For LWaist 3
        ' it is twice WaistbandWidth, so a width of 1.25 gives 2.5. For LWaist 10 it is
        ' WaistbandWidth + 0.5, so 1.25 gives 1.75. Otherwise it is 0. Only the box-pleat branch
        ' reads it.
        Select Case udtStyle.LWaist
            Case 3
                dExtra = udtSetting.WaistbandWidth * 2.0#
            Case 10
                dExtra = udtSetting.WaistbandWidth + 0.5
            Case Else
                dExtra = 0.0#
        End Select

        ' HemAllowance is picked by precedence. A cut-on train gets SeamAll. Otherwise Scarf Hem
        ' gets HemWidth only when FlareDepth is nonzero, and Petticoat gets SeamAll. Every other
        ' style gets HemWidth only for HemShape 1, unless a hemline treatment is set on a
        ' non-Godets hem. The result is module state, so every seam outline drawn below reads it.
        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Scarf Hem"
                        If udtSetting.FlareDepth = 0.0# Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            HemAllowance = udtSetting.HemWidth
                        End If
                    Case "Petticoat"
                        HemAllowance = udtSetting.SeamAll
                    Case Else
                        Select Case udtStyle.HemShape
                            Case 1
                                ' A hemline treatment keeps only the seam allowance, while a
                                ' Godets hem keeps the full hem width even when a treatment is
                                ' set.
                                If udtStyle.HemlineTreatment > 0 And udtStyleText.HemShape <> "Godets" Then
                                    HemAllowance = udtSetting.SeamAll
                                Else
                                    HemAllowance = udtSetting.HemWidth
                                End If
                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select

        'back center seam
        gActiveCAD.SetLayer(-1, 112)
        ' Layer 112 with colLBack is what the back panel routines draw on, so these lines join the
        ' rest of the back piece.
        gActiveCAD.SetColor(-1, colLBack)

        ' A cut-on train overrides the closure choice: the center back is drawn with DrawCB and no
        ' hem outline is added.
        If udtStyleText.TrainStyle = "Cut On" Then
            DrawCB(CbWaistPt, CbHem)
        Else
            Select Case udtStyle.BClosure
                ' Closures 1 and 2 draw the center back as a plain line. The hem corner outline
                ' needs all four conditions: positive SeamAll, giGarmentType other than 1, no
                ' hemline treatment and zero CbExtension.
                Case 1, 2
                    AddLineBP(CbWaistPt, CbHem)
                    If udtSetting.SeamAll > 0.0# Then
                        If Not giGarmentType = 1 Then
                            If udtStyleText.HemlineTreatment = "None" And udtSetting.CbExtension = 0.0# Then
                                ' Two segments outline the hem-allowance corner beyond the seam.
                                ' The first is vertical at SeamAll outside the center back,
                                ' reaching HemAllowance below the hem; the second runs back
                                ' horizontally. With both points at X -10, SeamAll 0.625 and
                                ' HemAllowance 1.5, they run (-10.625,0)-(-10.625,-1.5) and
                                ' (-10,-1.5)-(-10.625,-1.5).
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll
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
                        End If
                    End If
                ' Closures 3 and 4 add an extension BExtension wide beyond -gdBodyWidth.
                ' BExtension is read after GetExtensions has been called with it. DrawCB draws the
                ' center back, then the outer edge, the top line to the waist and the bottom line
                ' to the hem close the extension.
                Case 3, 4
                    DrawCB(CbWaistPt, CbHem)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + BExtension)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    AddLineBP(dpP0, CbWaistPt)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbHem.Y
                    ' With a hemline treatment the extension's bottom is a plain line; otherwise
                    ' DrawHemline draws it as hemline.
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(dpP0, CbHem)
                    Else
                        DrawHemline(dpP0, CbHem)
                    End If

                    If udtSetting.SeamAll > 0.0# Then
                        ' When a hemline treatment is set, no hem-allowance outline is drawn on
                        ' the extension.
                        If udtStyle.HemlineTreatment > 0 Then
                        Else
                            ' The vertical segment sits SeamAll beyond the extension edge,
                            ' measured from CbWaistPt.X. The horizontal segment returns to the
                            ' center back at HemAllowance below the hem.
                            dpP0.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                ' Remaining closures draw an optional box pleat first, then the center back line,
                ' then the seam outlines.
                Case Else
                    ' The box pleat is a strip PleatWidth wide outside -gdBodyWidth, starting
                    ' dExtra above the waist. With gdBodyWidth 10 and PleatWidth 2, its outer edge
                    ' lies at X -12.
                    If udtStyle.CbBoxPleat Then
                        dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP0.Y = CbWaistPt.Y + dExtra
                        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP1.Y = CbHem.Y
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -gdBodyWidth
                        dpP0.Y = CbWaistPt.Y + dExtra
                        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP1.Y = CbWaistPt.Y + dExtra
                        AddLineBP(dpP0, dpP1)

                        ' The pleat's bottom runs from CbHem to Y -CbExtension at the outer edge.
                        ' A hemline treatment or HemShape 5 draws it as a plain line instead of a
                        ' hemline.
                        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP1.Y = -udtSetting.CbExtension
                        If udtStyle.HemlineTreatment > 0 Then
                            AddLineBP(CbHem, dpP1)
                        Else
                            If udtStyle.HemShape = 5 Then
                                AddLineBP(CbHem, dpP1)
                            Else
                                DrawHemline(CbHem, dpP1)
                            End If
                        End If
                    End If

                    ' When CbDrop differs from SsDrop the center back is a plain line. When they
                    ' match it is drawn with DrawCB, and without a box pleat the last entity is
                    ' tagged by SetMirrorLineXData. That tag is applied only if gActiveCAD.Last
                    ' returned a handle.
                    If Not udtSetting.CbDrop = udtSetting.SsDrop Then
                        AddLineBP(CbWaistPt, CbHem)
                    Else
                        DrawCB(CbWaistPt, CbHem)
                        If Not udtStyle.CbBoxPleat Then
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal Then SetMirrorLineXData(glEHandle0)
                        End If
                    End If

                    If udtSetting.SeamAll > 0.0# Then
                        If Not udtStyle.CbBoxPleat Then
                            ' With equal drops and no pleat, a SeamAll-long outline segment rises
                            ' from the waist point at CbHem.X.
                            If udtSetting.CbDrop = udtSetting.SsDrop Then
                                dpP1.X = CbHem.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                DrawHemlineSeam(CbWaistPt, dpP1)
                            End If
                        End If

                        ' The box pleat's hem outline lies SeamAll outside the pleat edge and
                        ' HemAllowance below -CbExtension. It is drawn only when there is no
                        ' hemline treatment and HemShape is not 5.
                        If udtStyle.CbBoxPleat Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                If Not udtStyle.HemShape = 5 Then
                                    dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                    dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                    DrawHemline(dpP0, dpP1)

                                    dpP0.X = CbHem.X
                                    dpP0.Y = -(udtSetting.CbExtension + HemAllowance)
                                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                    dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                    DrawHemline(dpP0, dpP1)
                                End If
                            End If
                        Else
                            ' Without a pleat, a hemline treatment, HemShape 5 or equal drops each
                            ' draw one segment from CbHem down by HemAllowance. Only unequal drops
                            ' draw the two-segment corner SeamAll outside.
                            If udtStyle.HemlineTreatment > 0 Then
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(CbHem, dpP1)
                            Else
                                If udtStyle.HemShape = 5 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawHemlineSeam(CbHem, dpP1)
                                Else
                                    If Not udtSetting.CbDrop = udtSetting.SsDrop Then
                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)

                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y - HemAllowance
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    Else
                                        ' Both outcomes draw the same segment, so HemShape 4 gives
                                        ' the same result here.
                                        If udtSetting.CbDrop = udtSetting.SsDrop And Not udtStyle.HemShape = 4 Then
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(CbHem, dpP1)
                                        Else
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(CbHem, dpP1)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
            End Select
        End If

        ' Setting layer 112 and colLBack again at the end leaves them active for whatever the
        ' caller draws next.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
    End Sub

End Module
