' modSkirtStyles routines of modSkirtStyles.3.vb that 013 also compile (linked).

Partial Module modSkirtStyles

    ''' <summary>
    ''' Draws the center-back line of a back skirt piece on layer 112, along with its seam and hem
    ''' allowance stubs, pleat extensions and optional seated-figure darts. Both points are ByRef,
    ''' so any change made here to CbWaistPt (for waist styles 5 and 11) is seen by the caller
    ''' afterwards. StraightCasingSkirtBack later places its piece label from that adjusted point.
    ''' HemAllowance is chosen first and then read by every hem stub below, so that block must stay
    ''' ahead of the drawing.
    ''' </summary>
    Friend Sub SkirtBackSeams(ByRef CbWaistPt As modStructures.Point2d, ByRef CbHem As modStructures.Point2d)

        ' Garment type 3 is handed whole to SkirtBackSeamsDresses and returns at once, so none of
        ' the resets, layer changes or kick-pleat drawing below run for it.
        If giGarmentType = 3 Then
            SkirtBackSeamsDresses(CbWaistPt, CbHem)
            Exit Sub
        End If
        'look at the style variables and then draw the appropriate back seams

        BExtension = 0

        ' Waist style 5 adds 2.5 to CbWaistPt.Y and style 11 adds the waistband width; e.g. a
        ' waist Y of 30 with a 1.25 band becomes 31.25, and every waist stub and dart below is
        ' measured from that new value.
        If udtStyle.LWaist = 5 Then     'contour waist so drop center for sewing
            CbWaistPt.Y = CbWaistPt.Y + 2.5
        ElseIf udtStyle.LWaist = 11 Then
            CbWaistPt.Y = CbWaistPt.Y + udtSetting.WaistbandWidth
        End If

        ' Picks the hem allowance used by the hem stubs below: the full HemWidth where a turned
        ' hem is kept, otherwise only SeamAll. Scarf Hem takes SeamAll only when FlareDepth is 0,
        ' and Petticoat always takes SeamAll.
        Select Case udtStyleText.LStyle

            Case "Scarf Hem" 'back always has pleated depth so add it to the height of the hem
                If udtSetting.FlareDepth = 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If

            Case "Petticoat" ' go back to fabric edge
                HemAllowance = udtSetting.SeamAll

            Case Else
                Select Case udtStyle.HemShape
                    'hemline sweep is always on inside
                    Case 1            'normal hemline
                        ' With HemShape 1, a hemline treatment that is not Godets takes only
                        ' SeamAll, while no treatment, or godets, keeps the full HemWidth. Every
                        ' other hem shape gets SeamAll.
                        If udtStyle.HemlineTreatment > 0 And udtStyleText.HemShape <> "Godets" Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            HemAllowance = udtSetting.HemWidth
                        End If
                    Case Else
                        HemAllowance = udtSetting.SeamAll

                End Select
        End Select

        'rare case
        Select Case giGarmentType
            ' This runs after the style choice above and overrides it: a Gored garment of type 14
            ' with HemlineSweep 2 ends with SeamAll whatever was picked before.
            Case 14
                Select Case udtStyleText.LStyle
                    Case "Gored"
                        If udtStyle.HemlineSweep = 2 Then HemAllowance = udtSetting.SeamAll
                    Case Else

                End Select

            Case Else

        End Select

        'change layer and color
        gActiveCAD.SetLayer(-1, 112)
        ' Layer 112 with colLBack is the back-piece layer. StraightCasingSkirtBack adds seams on
        ' that same layer number, so everything drawn here has to land on it.
        gActiveCAD.SetColor(-1, colLBack)

        ' Seated-figure garments of type 8 get three horizontal darts running out from the center
        ' back, except for the listed fuller styles, which get none.
        If (udtMeas.SeatedFigure) And giGarmentType = 8 Then
            Select Case udtStyleText.LStyle

                Case "Box Pleats", "Gathered", "Paper Bag", "Asymmetrical", "Petticoat"

                Case Else

                    Dim dCstDart As Double
                    Select Case udtStyleText.LStyle
                        Case "Gored"
                            dCstDart = udtSetting.BDartPosition
                        Case Else
                            ' Dart tip offset from center back: the Gored back dart position,
                            ' otherwise an eighth of the hip circumference; e.g. HipCir 40 gives
                            ' 40 / 4 / 2 = 5.
                            dCstDart = udtMeas.HipCir / 4 / 2
                    End Select


                    DartPoint.X = CbWaistPt.X + dCstDart
                    ' The darts sit at 95%, 85% and 75% of the waist Y; e.g. a waist Y of 30 gives
                    ' 28.5, 25.5 and 22.5. Each dart has two legs from points 0.5 either side of
                    ' that height on the center-back X to a tip dCstDart out, plus a center line
                    ' at the tip's height.
                    DartPoint.Y = CbWaistPt.Y * 0.95
                    dpP2.X = CbWaistPt.X
                    dpP2.Y = DartPoint.Y
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = DartPoint.Y + 0.5
                    dpP1.X = dpP0.X
                    dpP1.Y = DartPoint.Y - 0.5
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(dpP2, DartPoint)


                    ' Same dart shape, only lower; DartPoint.X keeps the value set for the first
                    ' dart, so all three tips line up.
                    DartPoint.Y = CbWaistPt.Y * 0.85
                    dpP2.X = CbWaistPt.X
                    dpP2.Y = DartPoint.Y
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = DartPoint.Y + 0.5
                    dpP1.X = dpP0.X
                    dpP1.Y = DartPoint.Y - 0.5
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(dpP2, DartPoint)

                    DartPoint.Y = CbWaistPt.Y * 0.75
                    dpP2.X = CbWaistPt.X
                    dpP2.Y = DartPoint.Y
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = DartPoint.Y + 0.5
                    dpP1.X = dpP0.X
                    dpP1.Y = DartPoint.Y - 0.5
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(dpP2, DartPoint)

            End Select
        End If

        ' Closure codes split three ways: the listed codes get a closed center-back line, code 4
        ' gets an opening, and code 6 gets a flared open back. Any other code, such as 11, 12 or
        ' anything above 16, draws no center-back line here.
        Select Case udtStyle.LClosure
            Case 0, 1, 2, 3, 5, 7, 8 To 10, 13 To 16 'no opening, no buttons
                ' A center-back box pleat adds an extension out to X = -(gdBodyWidth +
                ' PleatWidth). It has an outer edge from waist Y to hem Y, a top edge back to the
                ' waist point, and a bottom edge from the hem point to Y = -CbExtension.
                If (udtStyle.CbBoxPleat = True) Then
                    dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP0.Y = CbWaistPt.Y
                    '
                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)
                    '
                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP1.Y = CbWaistPt.Y
                    AddLineBP(CbWaistPt, dpP1)
                    '
                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP1.Y = -udtSetting.CbExtension
                    ' The bottom edge is a plain line when a non-godet hemline treatment or a
                    ' contour hem (shape 5) finishes it; otherwise DrawHemline draws it as a
                    ' hemline.
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                        AddLineBP(CbHem, dpP1)
                    Else
                        If udtStyle.HemShape = 5 Then ' contour hemline
                            AddLineBP(CbHem, dpP1)
                        Else
                            DrawHemline(CbHem, dpP1)
                        End If
                    End If
                End If

                'normal cb seam
                If udtStyleText.LStyle = "Gored" Then  'gored
                    ' Gored skirts with one or two gores take the center-back line style from
                    ' DrawCB; with more gores this edge is an ordinary boundary line from
                    ' AddLineBP.
                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                        DrawCB(CbWaistPt, CbHem)
                        'should only be set for acute sweep
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        ' gActiveCAD.Last puts the entity just drawn into glEHandle0, and only
                        ' when it reports success is that line tagged by SetMirrorLineXData.
                        If bReturnVal = True Then
                            SetMirrorLineXData(glEHandle0)
                        End If
                    Else
                        AddLineBP(CbWaistPt, CbHem)
                    End If
                Else
                    DrawCB(CbWaistPt, CbHem)
                    'should only be set for acute sweep
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then
                        SetMirrorLineXData(glEHandle0)
                    End If
                End If

                ' Allowance stubs are drawn only when a seam allowance is set. Each stub runs out
                ' from the center-back line, by SeamAll at the waist and by HemAllowance at the
                ' hem. E.g. a waist Y of 30 with SeamAll 0.625 reaches 30.625, and a hem Y of 0
                ' with HemAllowance 2 reaches -2.
                If udtSetting.SeamAll > 0 Then 'seams
                    If (udtStyle.CbBoxPleat <> True) Then
                        'do not draw inside seamline if boxpleat
                        If udtStyleText.LStyle = "Gored" Then
                            ' Gored skirts with more than two gores get no stub pair here; their
                            ' allowance is drawn further down as offset lines.
                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                dpP1.X = CbHem.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                DrawCB(CbWaistPt, dpP1)
                            End If
                        Else
                            dpP1.X = CbHem.X
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawCB(CbWaistPt, dpP1)
                            dpP1.X = CbHem.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawCB(CbHem, dpP1)
                        End If
                    End If

                    'unstitched seams on pleats
                    If (udtStyle.CbBoxPleat = True) Then
                        'bottom seamline on pleats
                        If udtStyleText.HemlineTreatment = "None" Then
                            ' For a box pleat with no hemline treatment and a non-contour hem, the
                            ' hem allowance is outlined below the pleat. A vertical line runs one
                            ' SeamAll beyond the pleat edge, and a horizontal line at Y =
                            ' -(CbExtension + HemAllowance) runs back to the center-back X.
                            If udtStyle.HemShape <> 5 Then    'no contour hemline
                                dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                dpP0.Y = CbHem.Y
                                '
                                dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                DrawHemlineSeam(dpP0, dpP1)
                                '
                                dpP0.X = CbHem.X
                                dpP0.Y = -(udtSetting.CbExtension + HemAllowance)
                                dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    Else
                        ' Without a box pleat, the length of the hem stub follows the treatment:
                        ' SeamAll when a hemline treatment is set, otherwise HemAllowance.
                        If udtStyleText.LStyle = "Gored" Then
                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                DrawCB(CbWaistPt, dpP1)

                                If udtStyle.HemlineTreatment > 0 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    DrawCB(CbHem, dpP1)
                                Else
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawCB(CbHem, dpP1)
                                End If
                            Else
                                ' With more than two gores, the allowance is an outline one
                                ' SeamAll to the side of the center back: a vertical line down
                                ' from hem level. Without a treatment, a horizontal line at the
                                ' hem-allowance depth also joins it back to the center-back X.
                                If udtStyle.HemlineTreatment > 0 Then
                                    dpP0.X = CbHem.X - udtSetting.SeamAll
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    DrawCB(dpP0, dpP1)
                                Else
                                    dpP0.X = CbHem.X - udtSetting.SeamAll
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawCB(dpP0, dpP1)

                                    dpP0.X = CbHem.X
                                    dpP0.Y = CbHem.Y - HemAllowance
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawCB(dpP0, dpP1)
                                End If
                            End If


                        Else
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawCB(CbWaistPt, dpP1)
                            If udtStyle.HemlineTreatment > 0 Then
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                DrawCB(CbHem, dpP1)
                            Else
                                ' A contour hem (shape 5) keeps only SeamAll here even without a
                                ' treatment, so HemAllowance does not reach its stub.
                                If udtStyle.HemShape = 5 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    DrawCB(CbHem, dpP1)
                                Else
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawCB(CbHem, dpP1)
                                End If
                            End If
                        End If
                    End If

                End If

            ' Opening at the center back: for garment types 3, 8 and 14 the line becomes markings
            ' when TrainStyle is 1 (kick pleat), otherwise it is a plain boundary line.
            Case 4 'center back opening
                Select Case giGarmentType
                    Case 3, 8, 14
                        Select Case udtStyleText.LStyle
                            Case "Gored"
                                ' Gored with HemlineSweep 2 draws the line only for one or two
                                ' gores, and it ends at CfHem.Y, not CbHem.Y; with more gores
                                ' nothing is drawn here.
                                If udtStyle.HemlineSweep = 2 Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CfHem.Y
                                        AddLineBP(CbWaistPt, dpP1)
                                    End If
                                Else
                                    If udtStyle.TrainStyle = 1 Then 'kick pleat
                                        DrawMarkings(CbWaistPt, CbHem)
                                    Else
                                        AddLineBP(CbWaistPt, CbHem)
                                    End If
                                End If
                            Case Else
                                If udtStyle.TrainStyle = 1 Then 'kick pleat
                                    DrawMarkings(CbWaistPt, CbHem)
                                Else
                                    AddLineBP(CbWaistPt, CbHem)
                                End If
                        End Select

                    Case Else
                        AddLineBP(CbWaistPt, CbHem)

                End Select

                ' Hem corner at the opening, which garment type 1 does not get. With no hemline
                ' treatment the corner is an L: a horizontal line HemAllowance below the hem from
                ' center back out to X - SeamAll, and a vertical line at that X from hem level
                ' down to the same depth.
                If udtSetting.SeamAll > 0 Then
                    If giGarmentType <> 1 Then 'no hemline
                        If udtStyleText.HemlineTreatment = "None" Then
                            'this section is for a back slit only
                            If udtStyleText.LStyle = "Gored" Then
                                If udtStyle.HemlineSweep = 2 Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbHem.Y - HemAllowance
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                        '
                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                Else
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbHem.Y - HemAllowance
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    If giGarmentType <> 1 Then 'no hemline
                                        dpP0.X = CbHem.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbHem.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                End If
                            Else

                                ' Hem shapes 3, 5, 7 and 9, and a Cut On train, skip the corner
                                ' entirely.
                                Select Case udtStyle.HemShape
                                    Case 3, 5, 7, 9
                                    Case Else
                                        If udtStyleText.TrainStyle <> "Cut On" Then

                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y - HemAllowance
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                            '
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = dpP0.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                End Select

                            End If
                        Else
                            '
                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                            ' With a hemline treatment, only one short line of SeamAll depth is
                            ' drawn at X - SeamAll.
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                End If

            ' Flared open back: DrawCB marks the center back, and then a closed kick-pleat
            ' rectangle is drawn out to X = -(gdBodyWidth + BExtension). BExtension was set to 0
            ' at the start of this routine, so with that value the outer edge lies at
            ' -gdBodyWidth.
            Case 6 'centre back open skirt flare
                DrawCB(CbWaistPt, CbHem)

                'closed back kick pleat
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                '
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)
                '
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                AddLineBP(dpP0, CbWaistPt)
                '
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                ' The bottom edge is a plain line under a hemline treatment and a hemline
                ' otherwise. The hem allowance outline below follows the same split and is skipped
                ' when a treatment is set.
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(dpP0, CbHem)
                Else
                    DrawHemline(dpP0, CbHem)
                End If

                If udtSetting.SeamAll > 0 Then
                    If udtStyle.HemlineTreatment > 0 Then
                        'do nothing
                    Else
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
        End Select

        ' The back kick pleat is drawn from BSideHem.Y, which is read from module state, so the
        ' back side hem must be known before this routine runs. For type 3 the pleat is drawn only
        ' when giComponentFlag is 5.
        Select Case giGarmentType
            Case 3
                If giComponentFlag = 5 And udtStyle.BKickPleat Then
                    DrawBackKickPleat(BSideHem.Y)
                End If
            Case Else
                If udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(BSideHem.Y)
                End If
        End Select

        ' Layer 112 and the back color are selected again before returning, so the caller goes on
        ' drawing on the back layer whatever the helpers above left selected.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub

End Module
