' modNecklineClosuresBack routines of modNecklineClosuresBack.vb that 004, 013 also compile each (linked).
Option Strict Off
Option Explicit On
Imports System.Math

Partial Module modNecklineClosuresBack

    ''' <summary>
    ''' Builds the center-back edge from the neck point down to a hem at X = -gdBodyWidth, Y =
    ''' BackFinLength, then either draws a backless outline and returns or hands both points to the
    ''' closure routine picked by garment type and closure code. Layer and colour are set first so
    ''' every entity the helpers add lands on iLayerNum.
    ''' </summary>
    Friend Sub DrawCenterBack(ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal BExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim CbNeckPt, CbHem As modStructures.Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)

        gActiveCAD.SetColor(-1, LayerColor)

        ' GetCbNeckPoint fills CbNeckPt through its argument, and every later point in this
        ' routine and its helpers is placed relative to it.
        GetCbNeckPoint(CbNeckPt)

        ' The back center line sits at X = -gdBodyWidth, so every back point below is offset
        ' further negative from that line.
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        ' The hem point is copied into the shared gdpCbHem so it stays available after this
        ' routine returns.
        gdpCbHem.X = CbHem.X
        gdpCbHem.Y = CbHem.Y

        ' gdCBLength is measured here from the unadjusted neck point; the helpers that clamp the
        ' neck point for necklines 7 and 14 change only their own ByVal copy, so this length is
        ' unaffected.
        gdCBLength = LINELENGTH(CbNeckPt, CbHem)

        ' For HemShape 3 or 4 the hem allowance becomes the seam allowance; HemAllowance is ByVal,
        ' so only the value passed on to the helpers changes.
        Select Case udtStyle.HemShape
            Case 3, 4
                HemAllowance = udtSetting.SeamAll
        End Select

        ' Backless: the neck line runs to a point 0.5 inside the CB at Y = 0. For garment types
        ' other than 5 a second line joins the hem to that same point. When SeamAll > 0, a
        ' vertical seam tick is drawn at CbHem.X - SeamAll, down by HemAllowance, and a horizontal
        ' line then closes it back to the CB.
        If udtStyle.CbBackStyle = 2 Then  'Backless
            dpP1.X = -(gdBodyWidth - 0.5)
            dpP1.Y = 0
            AddLineBP(CbNeckPt, dpP1)
            'Create CB Text
            dpP0.X = CbNeckPt.X + 0.125
            dpP0.Y = CbNeckPt.Y - 1
            DrawCBText(dpP0)
            If giGarmentType <> 5 Then
                AddLineBP(CbHem, dpP1)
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
            End If
            ' Before this early exit the layer is reset to 100 and the colour to colUFront; the
            ' normal path below leaves iLayerNum active instead.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Exit Sub
        End If

        ' Seated-figure darts are drawn from the neck point before the closure outline.
        If udtMeas.SeatedFigure Then DrawCenterBackDarts(CbNeckPt)

        ' Types 13 and 14 choose by UClosure (4 zipper, 6 single-breasted, anything else no
        ' closure). Every other type chooses by BClosure, and a BClosure value outside 0 to 4 and
        ' 6 draws no center-back line at all.
        Select Case giGarmentType
            Case 13, 14 'Top, dress & Tunic
                Select Case udtStyle.UClosure
                    Case 4
                        DrawBackZipperClosure(CbNeckPt, CbHem, HemAllowance)

                    Case 6
                        DrawBackSingleBreastedClosure(BExtension, CbNeckPt, CbHem, HemAllowance)

                    Case Else
                        DrawBackNoClosure(CbNeckPt, CbHem, HemAllowance)

                End Select

            Case Else
                Select Case udtStyle.BClosure
                    Case 0
                        DrawBackNoClosure(CbNeckPt, CbHem, HemAllowance)

                    Case 1, 2
                        DrawBackZipperClosure(CbNeckPt, CbHem, HemAllowance)

                    Case 3, 6
                        DrawBackSingleBreastedClosure(BExtension, CbNeckPt, CbHem, HemAllowance)

                    Case 4
                        DrawBackOverlapClosure(BExtension, CbNeckPt, CbHem, HemAllowance)

                End Select
        End Select

        ' The box pleat is added after the closure outline, except when giComponentFlag is 2.
        If udtStyle.CbBoxPleat And giComponentFlag <> 2 Then
            DrawCenterBackBoxPleat(CbNeckPt, CbHem, HemAllowance)
        End If

    End Sub

    ''' <summary>
    ''' Draws the CB marking plus a rectangular extension BExtension beyond it: a vertical edge at
    ''' -(gdBodyWidth + BExtension) from neck to hem, joined to the CB at both ends. For example,
    ''' with width 9 and extension 1, the edge runs at X = -10.
    ''' </summary>
    Friend Sub DrawBackSingleBreastedClosure(ByVal BExtension As Double, ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d, ByVal HemAllowance As Double)

        DrawCB(CbNeckPt, CbHem)

        ' Finished CB length and the button start height are both published for later button
        ' placement, and the buttons start at the neck level.
        gdFinCBLength = LINELENGTH(CbNeckPt, CbHem)

        gdBStartButton = CbNeckPt.Y

        dpP0.X = -(gdBodyWidth + BExtension)
        dpP0.Y = CbNeckPt.Y

        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbHem.Y
        AddLineBP(dpP0, dpP1)

        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbNeckPt.Y
        AddLineBP(CbNeckPt, dpP1)

        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbHem.Y
        ' A plain line is used across the hem when a hemline treatment is set or a component is
        ' being drawn; otherwise DrawHemline shapes it.
        If udtStyle.HemlineTreatment > 0 Or giComponentFlag = 2 Then
            AddLineBP(CbHem, dpP1)
        Else
            DrawHemline(CbHem, dpP1)
        End If

        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = CbNeckPt.Y - 1
        DrawCBText(dpP0)

        ' Hem allowance marks are drawn only when the hemline treatment text is "None": a
        ' horizontal line at hem minus allowance, out to the extension edge plus seam allowance,
        ' and a vertical line closing it. An asymmetrical hem uses the seam allowance as its
        ' depth.
        If udtSetting.SeamAll > 0 And giComponentFlag <> 2 Then
            If udtStyleText.HemlineTreatment = "None" Then
                If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll 'Asymmetrical Hem
                dpP0.X = CbHem.X
                dpP0.Y = CbHem.Y - HemAllowance
                dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same outline as the single-breasted back, but the cut edge lies at three times BExtension,
    ''' and a fold is marked at one BExtension. For example, width 9 and extension 0.75 give the
    ''' fold at -9.75 and the cut edge at -11.25.
    ''' </summary>
    Friend Sub DrawBackButtonPlacketClosure(ByVal BExtension As Double, ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d, ByVal HemAllowance As Double)

        DrawCB(CbNeckPt, CbHem)

        gdFinCBLength = LINELENGTH(CbNeckPt, CbHem)

        gdBStartButton = CbNeckPt.Y

        dpP0.X = CbNeckPt.X + 0.25
        dpP0.Y = CbNeckPt.Y - 1
        DrawCBText(dpP0)

        dpP0.X = -(gdBodyWidth + BExtension)
        dpP0.Y = CbHem.Y

        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbNeckPt.Y

        ' The fold marking spans the full CB height at the first extension width, and its label is
        ' placed 2 below the neck.
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + BExtension)
        dpP0.Y = CbNeckPt.Y - 2

        DrawFoldlineText(dpP0)

        dpP0.X = -(gdBodyWidth + BExtension * 3)
        dpP0.Y = CbNeckPt.Y

        dpP1.X = -(gdBodyWidth + BExtension * 3)
        dpP1.Y = CbHem.Y
        AddLineBP(dpP0, dpP1)

        dpP1.X = -(gdBodyWidth + BExtension * 3)
        dpP1.Y = CbNeckPt.Y
        AddLineBP(CbNeckPt, dpP1)

        dpP1.X = -(gdBodyWidth + BExtension * 3)
        dpP1.Y = CbHem.Y
        If udtStyle.HemlineTreatment > 0 Or giComponentFlag = 2 Then
            AddLineBP(CbHem, dpP1)
        Else
            DrawHemline(CbHem, dpP1)
        End If

        ' The seam marks match the single-breasted routine but reach the 3 × BExtension edge.
        If udtSetting.SeamAll > 0 And giComponentFlag <> 2 Then
            If udtStyleText.HemlineTreatment = "None" Then
                If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll 'Asymmetrical Hem
                dpP0.X = CbHem.X
                dpP0.Y = CbHem.Y - HemAllowance
                dpP1.X = -(gdBodyWidth + BExtension * 3 + udtSetting.SeamAll)
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + BExtension * 3 + udtSetting.SeamAll)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension * 3 + udtSetting.SeamAll)
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an overlapping back by reflecting the back neck and shoulder points across the CB
    ''' line. For example, width 9 with the neck at X = -6.5 lies 2.5 inside and reflects to X =
    ''' -11.5. The overlap edge then runs from P0 near the neck toward those reflected points for
    ''' the front shoulder length gdFShLth.
    ''' </summary>
    Friend Sub DrawBackOverlapClosure(ByVal BExtension As Double, ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d, ByVal HemAllowance As Double)
        Dim dpCBStand, dpCBFold As modStructures.Point2d

        dpCBStand.X = -(gdBodyWidth + (gdBodyWidth - Abs(gdpBNeckPt.X)))
        dpCBStand.Y = gdpBNeckPt.Y

        dpCBFold.X = -(gdBodyWidth + (gdBodyWidth - Abs(gdpBShldPt.X)))
        dpCBFold.Y = gdpBShldPt.Y

        DrawCB(CbNeckPt, CbHem)
        dpP0.X = CbNeckPt.X + 0.125
        ' The CB label sits at half the neck height rather than 1 below the neck.
        dpP0.Y = CbNeckPt.Y / 2
        DrawCBText(dpP0)

        dpP1.X = CbNeckPt.X - 0.25
        dpP1.Y = CbNeckPt.Y

        ' The curved start of the overlap runs from CbNeckPt through a point 0.25 outside the CB
        ' to P0, which LocatePtArc derives from the reflected neck point with a 0.5 offset.
        LocatePtArc(dpCBStand, dpP1, CbNeckPt, 0.5, P0)
        AddArcBP(CbNeckPt, dpP1, P0)

        LocatePtArc(CbNeckPt, dpP1, dpCBStand, 0.5 + udtSetting.SeamAll, P2)

        ' P1 starts 0.5 from the reflected shoulder toward the reflected neck and is shifted 0.5
        ' at gdRAngle. It is then re-placed gdFShLth from P0 along that direction, giving the
        ' outer overlap edge P0–P1.
        Locate(dpCBFold, dpCBStand, 0.5, P1)
        LinePt(P1, dpCBFold, 0.5, gdRAngle, P1)

        Locate(P0, P1, gdFShLth, P1)
        AddLineBP(P0, P1)

        ' When BExtension is below P1.X + 1, it is replaced by P1.X - 1; for example, with P1.X =
        ' 2, an extension of 2.5 becomes 1.
        If BExtension < P1.X + 1 Then
            BExtension = P1.X - 1
        End If

        ' Both branches curve from P1 down to the hem corner at -(gdBodyWidth + BExtension)
        ' through a point 0.25 above the hem. ULength 1 or 3 then closes the hem straight from
        ' CbHem, and other lengths slope it only when there is no treatment and no CbExtension.
        Select Case udtStyle.ULength
            Case 1, 3
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y

                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y + 0.25
                AddArcBP(P1, dpP1, dpP0)

                dpP1.X = CbHem.X - BExtension
                dpP1.Y = CbHem.Y
                AddLineBP(CbHem, dpP1)

            Case Else 'Hem at side seam is either drop (Shirt) or raised (Blouse, Dress)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y

                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y + 0.25
                AddArcBP(P1, dpP1, dpP0)

                If udtStyleText.HemlineTreatment = "None" And udtSetting.CbExtension = 0 Then 'Sloped Hem
                    DrawHemline(CbHem, dpP0)
                Else
                    AddLineBP(CbHem, dpP0)
                End If
        End Select

        If udtSetting.SeamAll > 0 And giComponentFlag <> 2 Then
            If udtStyleText.HemlineTreatment = "None" Then
                If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll 'Asymmetrical Hem
                dpP0.X = CbHem.X
                dpP0.Y = CbHem.Y - HemAllowance
                dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Variant for pieces whose neck point the caller supplies: the hem is raised by CbExtension
    ''' (BackFinLength 20 with extension 2 gives Y = 18), and unlike DrawCenterBack it does not
    ''' update gdpCbHem or gdCBLength.
    ''' </summary>
    Friend Sub DrawAlternateCenterBack(ByVal CbNeckPt As modStructures.Point2d, ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal BExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim CbHem As modStructures.Point2d

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength - udtSetting.CbExtension

        ' For ULength 1, 3 or 4 the hem depth becomes the seam allowance.
        Select Case udtStyle.ULength
            Case 1, 3, 4
                HemAllowance = udtSetting.SeamAll
        End Select

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Seated-figure darts are drawn here only for a back yoke with YokeSeam 1, 2 or 4.
        If udtStyle.BYoke Then
            Select Case udtStyle.YokeSeam
                Case 1, 2, 4
                    If udtMeas.SeatedFigure Then DrawCenterBackDarts(CbNeckPt)
            End Select
        End If

        ' UClosure 6 sends the "Playsuit" and "Sundress" styles to the button placket and other
        ' styles to single-breasted. In the BClosure branch, value 6 is not listed, so it draws
        ' nothing.
        Select Case giGarmentType
            Case 13, 14 'Top, Dress
                Select Case udtStyle.UClosure
                    Case 6
                        Select Case udtStyleText.UStyle
                            Case "Playsuit", "Sundress"
                                DrawBackButtonPlacketClosure(BExtension, CbNeckPt, CbHem, HemAllowance)
                            Case Else
                                DrawBackSingleBreastedClosure(BExtension, CbNeckPt, CbHem, HemAllowance)
                        End Select

                    Case 4
                        DrawBackZipperClosure(CbNeckPt, CbHem, HemAllowance)

                    Case Else
                        DrawBackNoClosure(CbNeckPt, CbHem, HemAllowance)

                End Select

            Case Else
                Select Case udtStyle.BClosure
                    Case 0
                        DrawBackNoClosure(CbNeckPt, CbHem, HemAllowance)

                    Case 1, 2
                        DrawBackZipperClosure(CbNeckPt, CbHem, HemAllowance)

                    Case 3
                        DrawBackSingleBreastedClosure(BExtension, CbNeckPt, CbHem, HemAllowance)

                    Case 4
                        DrawBackOverlapClosure(BExtension, CbNeckPt, CbHem, HemAllowance)

                End Select

                ' The box pleat is tested only in the BClosure branch, and here without any
                ' giComponentFlag check.
                If udtStyle.CbBoxPleat = True Then
                    DrawCenterBackBoxPleat(CbNeckPt, CbHem, HemAllowance)
                End If
        End Select

    End Sub

End Module
