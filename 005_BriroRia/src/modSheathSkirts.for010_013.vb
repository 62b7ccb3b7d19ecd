' modSheathSkirts routines of modSheathSkirts.vb that 010, 013 also compile each (linked).

Partial Module modSheathSkirts

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Front Skirt Sheath
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub DrawSheathFrontSkirt(ByVal FSideWaist As Point2d, ByVal FHip As Double)

        ' The side hip point goes to hip depth below the waist, so the Y axis runs negative
        ' downward. Its X sign follows the body side. FSideHip is module-level, and the drawing
        ' routines called below read it. Example: FHip 9.5 and HipDepth 8 give (-9.5, -8) on side
        ' 0 and (9.5, -8) on side 1. Any other giFBodySide leaves FSideHip as it was.
        Select Case giFBodySide
            Case 0
                FSideHip.X = -FHip : FSideHip.Y = -udtSetting.HipDepth
            Case 1
                FSideHip.X = FHip : FSideHip.Y = -udtSetting.HipDepth
        End Select

        ' A shirt-tail hem hands the whole front to ShirtTailHemFront and returns. The shorts
        ' check and the sweep choice below are then skipped, but FSideHip has already been set for
        ' that routine to use.
        Select Case udtStyle.HemShape
            Case 2
                ShirtTailHemFront(FSideWaist, FHip) : Exit Sub
        End Select

        ' For garment types 3 and 14, length 4 always takes the straight outline whatever
        ' HemlineSweep holds, so a flared sweep is never drawn for that length.
        Select Case giGarmentType
            Case 3, 14
                Select Case udtStyle.ULength   '//Skirt Length
                    Case 4 '//Shorts
                        SheathStraightSkirtFront(FSideWaist)
                        Exit Sub
                End Select
        End Select

        ' Sweeps 1 and 3 share the straight outline, which works out its own hemline. Sweep 2
        ' needs CalcFrontSkirtHemline to fill CfHem and FSideHem before SheathFlaredSkirtFront
        ' swings the side hem outward. Any other sweep value draws nothing for the front.
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                SheathStraightSkirtFront(FSideWaist)
            Case 2
                CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                SheathFlaredSkirtFront(CfHem, FSideWaist, FSideHip, FSideHem)
        End Select

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Back Skirt Sheath
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub DrawSheathBackSkirt(ByVal BSideWaist As Point2d, ByVal BHip As Double)

        ' The back hip is measured from gdBodyWidth, so the back piece sits to the left of the
        ' front. Example: gdBodyWidth 20 and BHip 9 give X = -11 on side 0 and X = -29 on side 1.
        ' Y is the same hip depth as the front.
        Select Case giBBodySide
            Case 0
                BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = -udtSetting.HipDepth
            Case 1
                BSideHip.X = -(gdBodyWidth + BHip) : BSideHip.Y = -udtSetting.HipDepth
        End Select

        ' As on the front, the shirt-tail hem exits early, with BSideHip already set for
        ' ShirtTailHemBack.
        Select Case udtStyle.HemShape
            Case 2 '//Shirt Tail
                ShirtTailHemBack(BSideWaist, BHip) : Exit Sub
        End Select

        ' The same shorts rule as the front applies: garment types 3 and 14 at length 4 are drawn
        ' straight and skip the sweep choice.
        Select Case giGarmentType
            Case 3, 14
                Select Case udtStyle.ULength   '//Skirt Length
                    Case 4 '//Shorts
                        SheathStraightSkirtBack(BSideWaist)
                        Exit Sub
                End Select
        End Select

        ' Sweep 2 needs CbHem and BSideHem computed before the flared routine uses them. Sweeps 1
        ' and 3 compute their own hemline inside SheathStraightSkirtBack. Any other sweep value
        ' draws no back.
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                SheathStraightSkirtBack(BSideWaist)
            Case 2
                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                SheathFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem)
        End Select

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Straight Sheath Front Skirt Pattern
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathStraightSkirtFront(ByRef FSideWaist As Point2d)

        ' This is an exact text match on the style name. The placket variant sets its own layer
        ' and colour, so the layer choice below is skipped too.
        Select Case udtStyleText.UStyle
            Case "Side Placket"
                SheathStraightSkirtFrontForSidePlacket(FSideWaist) : Exit Sub
        End Select

        ' The layer and colour set here apply to every entity drawn after it. Upper front work
        ' goes on layer 100 in colUFront, and component flag 5 (lining) goes on layer 108 in
        ' colLFront. Garment types 5, 6 and 7, unlisted types, and component flags other than 1,
        ' 2, 3 and 5 set nothing, so the previously active layer is kept.
        Select Case giGarmentType
            Case 1, 2, 4, 14  '//Bodice/Blouse/Jacket/Vest
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                End Select
            Case 5 '//Sleeves
            Case 6 '//Collar
            Case 7 '//Necktie
        End Select

        ''//Set Sheath Skirt Front side body point
        If udtStyle.WaistFit = 3 Then   '//Sheath
            ' FSideWaist is ByRef. In this case the caller's waist point also moves to
            ' gdpFSideWaist.X, and the hip follows it. In every other sheath case the hip X copies
            ' the waist X, which makes the waist-to-hip seam vertical.
            If giGarmentType = 3 And udtStyle.ULength = 3 Then
                FSideWaist.X = gdpFSideWaist.X
                FSideHip.X = gdpFSideWaist.X
            Else
                FSideHip.X = FSideWaist.X
            End If
            ' The hip Y is reset only for WaistFit 3. For other fits it keeps whatever
            ' DrawSheathFrontSkirt or an earlier call left in it.
            FSideHip.Y = -udtSetting.HipDepth
        End If

        '//Determine Skirt finished length
        Select Case giGarmentType
            ' Every branch makes the same call, and the resulting FSideHem.Y picks one of the four
            ' seam branches below. For garment type 3, a component flag outside 1, 2, 3 and 5
            ' skips the call, so FSideHem keeps its previous value.
            Case 3
                Select Case giComponentFlag
                    Case 1, 2, 3
                        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                    Case 5 '//Lining
                        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                End Select
            Case Else
                CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        End Select

        ''//Check for Darts and cut on Hem change
        If FSideHem.Y >= -udtSetting.LFDartLength Then
            ''//Calc Internal point on cut on change in hemline and keep screenend concept
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                ' This branch runs when the hem lies at or above the front dart length. For fits 1
                ' and 2, CalcFrontSideHemInt is given the waist, hip and hem before anything is
                ' drawn, so the seam below goes to whatever FSideHem holds after that call.
                CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            End If

            ' On side 0 the piece extends toward negative X. If the waist lies inside the hem
            ' (waist X below hem X), a straight seam is drawn. A near-vertical gap under 0.1 also
            ' gets a line. Otherwise an arc is drawn. Each line is skipped when waist and hem
            ' share a Y, which avoids a zero-height seam.
            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            ''//Left Side
                            If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                                AddLineBP(FSideWaist, FSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                If FSideWaist.Y <> FSideHem.Y Then
                                    AddLineBP(FSideWaist, FSideHem)
                                End If
                            Else
                                ' The arc's middle point sits 0.25 straight above the hem, so the
                                ' curve reaches the hem almost vertically. Example: waist (-7, 0)
                                ' and hem (-9.5, -5) differ by 2.5 in X, so the arc runs through
                                ' (-9.5, -4.75).
                                dpP1.X = FSideHem.X : dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        ' Fits other than 1 and 2 always get a straight waist-to-hem seam, skipped
                        ' only when the two points are level.
                        If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                            AddLineBP(FSideWaist, FSideHem)
                        End If
                    End If

                ' Side 1 mirrors side 0, so the inside/outside test flips to waist X greater than
                ' hem X.
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X > FSideHem.X Then
                            ''//Right Side
                            If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                                AddLineBP(FSideWaist, FSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                If FSideWaist.Y <> FSideHem.Y Then
                                    AddLineBP(FSideWaist, FSideHem)
                                End If
                            Else
                                dpP1.X = FSideHem.X : dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                            AddLineBP(FSideWaist, FSideHem)
                        End If
                    End If

            End Select

        ElseIf FSideHem.Y = -udtSetting.HipDepth Then
            ' The hem lands exactly at hip depth, so it takes the hip's Y so both points agree
            ' before drawing. The seam rules match the dart-length branch, except that
            ' CalcFrontSideHemInt is not called first.
            FSideHem.Y = FSideHip.Y
            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            ''//Left Side
                            If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                                AddLineBP(FSideWaist, FSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                If FSideWaist.Y <> FSideHem.Y Then
                                    AddLineBP(FSideWaist, FSideHem)
                                End If
                            Else
                                dpP1.X = FSideHem.X : dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                            AddLineBP(FSideWaist, FSideHem)
                        End If
                    End If

                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X > FSideHem.X Then
                            ''//Right Side
                            If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                                AddLineBP(FSideWaist, FSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                If FSideWaist.Y <> FSideHem.Y Then
                                    AddLineBP(FSideWaist, FSideHem)
                                End If
                            Else
                                dpP1.X = FSideHem.X : dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                            AddLineBP(FSideWaist, FSideHem)
                        End If
                    End If

            End Select

        ElseIf FSideHem.Y > -udtSetting.HipDepth Then '(180 Measurement system)
            ' This branch covers a hem between the dart length and the hip. It uses the same
            ' adjust-then-draw sequence as the dart-length branch.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            End If

            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            ''//Left Side
                            If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                                AddLineBP(FSideWaist, FSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                If FSideWaist.Y <> FSideHem.Y Then
                                    AddLineBP(FSideWaist, FSideHem)
                                End If
                            Else
                                dpP1.X = FSideHem.X : dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                            AddLineBP(FSideWaist, FSideHem)
                        End If
                    End If

                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X > FSideHem.X Then
                            ''//Right Side
                            If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                                AddLineBP(FSideWaist, FSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                If FSideWaist.Y <> FSideHem.Y Then
                                    AddLineBP(FSideWaist, FSideHem)
                                End If
                            Else
                                dpP1.X = FSideHem.X : dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                            AddLineBP(FSideWaist, FSideHem)
                        End If
                    End If

            End Select

        Else '//If hemline is less than skirt finished length then make one line
            ' This branch covers a hem below hip depth. The seam is drawn in two parts: waist to
            ' hip here, then hip to hem below. dpP1 is the arc's control point 0.25 above the hip,
            ' so hip (-9.5, -8) gives (-9.5, -7.75). No equal-Y guard is applied in this branch.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X < FSideHip.X Then
                            ''//Left Side
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            ''//Check for very small interval of hip and waist
                            If Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                                ' A waist-to-hip gap under 0.1 in X gets a straight line instead
                                ' of an arc.
                                AddLineBP(FSideWaist, FSideHip)
                            Else
                                AddArcBP(FSideWaist, dpP1, FSideHip)
                            End If
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHip)
                    End If

                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X > FSideHip.X Then
                            ''//Right Side
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            ''//Check for very small interval of hip and waist
                            If Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                                AddLineBP(FSideWaist, FSideHip)
                            Else
                                AddArcBP(FSideWaist, dpP1, FSideHip)
                            End If
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHip)
                    End If

            End Select
            ' A box pleat replaces the plain hip-to-hem line with an extension of PleatWidth past
            ' the side seam. The extension has markings along the seam, a parallel outer line, a
            ' top edge back to the hip, and a hemline across the pleat. Side 0 extends toward
            ' negative X and side 1 toward positive X.
            If udtStyle.SsBoxPleat = True Then '//Left Pleat
                DrawMarkings(FSideHip, FSideHem)
                Select Case giFBodySide
                    Case 0
                        ' Example: PleatWidth 2, hip (-9.5, -8) and hem (-10, -24) give an outer
                        ' line from (-11.5, -8) to (-12, -24), a top edge from (-11.5, -8) to the
                        ' hip, and a hemline from (-12, -24) to the hem.
                        dpP0.X = FSideHip.X - udtSetting.PleatWidth
                        dpP0.Y = FSideHip.Y
                        dpP1.X = FSideHem.X - udtSetting.PleatWidth
                        dpP1.Y = FSideHem.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = FSideHip.X - udtSetting.PleatWidth
                        dpP0.Y = FSideHip.Y
                        AddLineBP(dpP0, FSideHip)
                        dpP0.X = FSideHem.X - udtSetting.PleatWidth
                        dpP0.Y = FSideHem.Y
                        DrawHemline(dpP0, FSideHem)
                        ' The hem allowance box is drawn only when seam allowance is on. A
                        ' vertical edge sits SeamAll beyond the pleat and drops HemWidth. A
                        ' horizontal edge runs back to the hem X at that depth. Example: with
                        ' SeamAll 0.5 and HemWidth 1.5 on the hem above, the edges are (-12.5,
                        ' -24) to (-12.5, -25.5) and (-10, -25.5) to (-12.5, -25.5).
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = FSideHem.X
                            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                            dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    ' On side 1 the same pleat and allowance are drawn with every offset added
                    ' instead of subtracted.
                    Case 1
                        dpP0.X = FSideHip.X + udtSetting.PleatWidth
                        dpP0.Y = FSideHip.Y
                        dpP1.X = FSideHem.X + udtSetting.PleatWidth
                        dpP1.Y = FSideHem.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = FSideHip.X + udtSetting.PleatWidth
                        dpP0.Y = FSideHip.Y
                        AddLineBP(dpP0, FSideHip)
                        dpP0.X = FSideHem.X + udtSetting.PleatWidth
                        dpP0.Y = FSideHem.Y
                        DrawHemline(dpP0, FSideHem)
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = FSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = FSideHem.X
                            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                            dpP1.X = FSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            Else '//Draw Straight Side line
                ' Without a pleat, the lower seam runs straight from hip to hem and continues the
                ' waist-to-hip part drawn above.
                AddLineBP(FSideHip, FSideHem)
            End If
        End If

        '//Draw Front Skirt Hemline Shape
        SkirtFrontHemShapes(CfHem, FSideHem)

        '//Draw Kick Pleat
        If udtStyle.FKickPleat = True Then
            ' The kick pleat is placed at the centre-front hem level that CalcFrontSkirtHemline
            ' produced.
            DrawFrontKickPleat(CfHem.Y)
        End If

        ' The crotch tuck is drawn only for seated-figure measurements, lengths other than 4, and
        ' a finished length more than 4 past hip depth. Example: HipDepth 8 with FinLength 12
        ' gives no tuck, while FinLength 12.5 gives one.
        If udtMeas.SeatedFigure And udtStyle.ULength <> 4 And udtSetting.FinLength > udtSetting.HipDepth + 4 Then
            ' The tuck spans hip level from the centre line X = 0 to the side hip.
            dpP0.X = 0 : dpP0.Y = FSideHip.Y
            DrawSkirtCrotchTuck(dpP0, FSideHip)
        End If

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Straight Sheath Back Skirt Pattern
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathStraightSkirtBack(ByRef BSideWaist As Point2d)

        ' CbHem is declared inside this routine. The centre-back hem filled below therefore lasts
        ' only for this call, where SkirtBackHemShapes reads it.
        Dim CbHem As Point2d
        ' As on the front, the exact style text "Side Placket" diverts to the placket variant
        ' before any layer is set.
        Select Case udtStyleText.UStyle
            Case "Side Placket"
                SheathStraightSkirtBackForSidePlacket(BSideWaist) : Exit Sub
        End Select

        ' Back pieces use layer 104 in colUBack, and lining (component flag 5) uses layer 112 in
        ' colLBack. Unlisted types and flags leave the active layer unchanged.
        Select Case giGarmentType
            Case 1, 2, 4, 14   '//Bodice/Blouse/Jacket/Vest
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 104)
                        gActiveCAD.SetColor(-1, colUBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                End Select
            Case 5 '//Sleeves
            Case 6 '//Collar
            Case 7 '//Necktie
        End Select

        ''//Set Sheath Skirt Back side body point
        If udtStyle.WaistFit = 3 Then
            ' BSideWaist is ByRef, so the caller's waist point moves in this case. Unlike the
            ' front, BSideHip.Y is not reset here and keeps its earlier value.
            If giGarmentType = 3 And udtStyle.ULength = 3 Then
                BSideWaist.X = gdpBSideWaist.X
                BSideHip.X = gdpBSideWaist.X
            Else
                BSideHip.X = BSideWaist.X
            End If
        End If

        '//Determine Skirt finished length
        Select Case giGarmentType
            ' All branches make the same call, and its BSideHem.Y chooses the seam branch below.
            ' For garment type 3, a component flag outside 1, 2, 3 and 5 leaves BSideHem
            ' unchanged.
            Case 3
                Select Case giComponentFlag
                    Case 1, 2, 3
                        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                    Case 5 '//Lining Skirt
                        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                End Select
            Case Else
                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        End Select

        ' This branch runs when the back hem is at or above the back dart length, mirroring the
        ' front's dart-length branch.
        If BSideHem.Y >= -udtSetting.LBDartLength Then
            '//Calc Internal point on cut on change in hemline and keep screenend concept
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                ' For fits 1 and 2, CalcBackSideHemInt runs before drawing, and the seam goes to
                ' the BSideHem it leaves.
                CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            End If

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                ' The back tests are reversed from the front: on side 0 the straight case is waist
                ' X greater than hem X, and on side 1 it is less. An X gap under 0.1 gets a line,
                ' and any larger gap gets an arc.
                Select Case giBBodySide
                    Case 0
                        If BSideWaist.X > BSideHem.X Then
                            ''//Right Side
                            If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                                AddLineBP(BSideWaist, BSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                If BSideWaist.Y <> BSideHem.Y Then
                                    If BSideWaist.Y <> BSideHem.Y Then
                                        AddLineBP(BSideWaist, BSideHem)
                                    End If
                                End If
                            Else
                                ' The arc runs through a point 0.25 above the hem, so hem (-29,
                                ' -5) gives (-29, -4.75).
                                dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                                AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Case 1
                        If BSideWaist.X < BSideHem.X Then
                            ''//Left Side
                            If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                                AddLineBP(BSideWaist, BSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                If BSideWaist.Y <> BSideHem.Y Then
                                    AddLineBP(BSideWaist, BSideHem)
                                End If
                            Else
                                dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                                AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If

                End Select
            Else
                ' Fits other than 1 and 2 get a straight seam, skipped when waist and hem are
                ' level.
                If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                    AddLineBP(BSideWaist, BSideHem)
                End If
            End If

        ElseIf BSideHem.Y = -udtSetting.HipDepth Then

            ' At exactly hip depth the hem takes the hip's Y. The seam is then drawn by the same
            ' rules, without the CalcBackSideHemInt step.
            BSideHem.Y = BSideHip.Y
            Select Case giBBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X > BSideHem.X Then
                            ''//Right Side
                            If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                                AddLineBP(BSideWaist, BSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                If BSideWaist.Y <> BSideHem.Y Then
                                    AddLineBP(BSideWaist, BSideHem)
                                End If
                            Else
                                dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                                AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Else
                        If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                            AddLineBP(BSideWaist, BSideHem)
                        End If
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X < BSideHem.X Then
                            ''//Left Side
                            If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                                AddLineBP(BSideWaist, BSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                If BSideWaist.Y <> BSideHem.Y Then
                                    AddLineBP(BSideWaist, BSideHem)
                                End If
                            Else
                                dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                                AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Else
                        If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                            AddLineBP(BSideWaist, BSideHem)
                        End If
                    End If
            End Select

        ElseIf BSideHem.Y > -udtSetting.HipDepth Then
            '//Calc Internal point on cut on change in hemline and keep screenend concept
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                ' This branch covers a hem between the dart length and the hip, using the same
                ' adjust-then-draw sequence as the dart-length branch.
                CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            End If

            Select Case giBBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X > BSideHem.X Then
                            ''//Right Side
                            If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                                AddLineBP(BSideWaist, BSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                If BSideWaist.Y <> BSideHem.Y Then
                                    AddLineBP(BSideWaist, BSideHem)
                                End If
                            Else
                                dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                                AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Else
                        If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                            AddLineBP(BSideWaist, BSideHem)
                        End If
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X < BSideHem.X Then
                            ''//Left Side
                            If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                                AddLineBP(BSideWaist, BSideHem)
                            End If
                        Else
                            ''//Check for very small interval of hemline and waist
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                If BSideWaist.Y <> BSideHem.Y Then
                                    AddLineBP(BSideWaist, BSideHem)
                                End If
                            Else
                                dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                                AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Else
                        If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                            AddLineBP(BSideWaist, BSideHem)
                        End If
                    End If
            End Select

        Else '//if hemline is greater than hip depth make it hip
            ' This branch covers a hem below the hip. The waist-to-hip part uses a control point
            ' 0.25 above the hip. The straight test compares against dpP1.X, which equals the hip
            ' X. There is no 0.1 near-vertical check here, so any waist on the outer side gets an
            ' arc.
            dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
            Select Case giBBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X > dpP1.X Then
                            ''//Right Side
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X < dpP1.X Then
                            ''//Left Side
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
            End Select
            '//Draw Sheath Skirt Begin Pleat
            If udtStyle.SsBoxPleat = True Then
                ' The back pleat always extends toward positive X, whatever the body side.
                ' Example: PleatWidth 2, hip (-29, -8) and hem (-29, -24) give an outer line from
                ' (-27, -8) to (-27, -24) and a top edge back to the hip.
                DrawMarkings(BSideHip, BSideHem)
                dpP0.X = BSideHip.X + udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                dpP1.X = BSideHem.X + udtSetting.PleatWidth
                dpP1.Y = BSideHem.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = BSideHip.X + udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                AddLineBP(dpP0, BSideHip)
                dpP0.X = BSideHem.X + udtSetting.PleatWidth
                dpP0.Y = BSideHem.Y
                DrawHemline(dpP0, BSideHem)
                ' With SeamAll 0.5 and HemWidth 1.5, the allowance edges are (-26.5, -24) to
                ' (-26.5, -25.5) and (-29, -25.5) to (-26.5, -25.5).
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = BSideHem.X
                    dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                    dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Else '//Draw Straight Side line
                ' Without a pleat, a straight line from hip to hem completes the back side seam.
                AddLineBP(BSideHip, BSideHem)
            End If
        End If

        '//Draw Back Skirt Hemline Shape
        SkirtBackHemShapes(CbHem, BSideHem)
        ''//Draw Kick Pleat
        If udtStyle.BKickPleat = True Then
            ' The back kick pleat is placed at the side hem's Y, which is taken after the
            ' hem-shape drawing above.
            DrawBackKickPleat(BSideHem.Y)
        End If

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Straight Sheath Front Skirt Pattern For Side Placket
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathStraightSkirtFrontForSidePlacket(ByVal FSideWaist As Point2d)

        ' The placket front always goes on layer 100 in colUFront, whatever the garment type or
        ' component flag.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ''//Set Sheath Skirt Front side body point
        FSideHip.X = FSideWaist.X
        ' Setting the hip X to the waist X makes the side vertical before the hemline is computed
        ' from it.
        FSideHip.Y = -udtSetting.HipDepth
        ''//Skirt finished length
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        ' The markings span waist to hem. The side vent takes the same layer and colour so its
        ' entities land with the front piece.
        DrawMarkings(FSideWaist, FSideHem)
        DrawFrontSideVent(FSideHem.Y, FSideWaist, FSideHip, FSideHem, 100, colUFront)

        '//Draw Front Skirt Hemline Shape
        SkirtFrontHemShapes(CfHem, FSideHem)

        ''//Draw Kick Pleat
        If udtStyle.FKickPleat = True Then
            ' The kick pleat is given 0 here, not a hem Y as in the other front routines.
            DrawFrontKickPleat(0)
        End If

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Straight Sheath Back Skirt Pattern For Side Placket
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathStraightSkirtBackForSidePlacket(ByVal BSideWaist As Point2d)

        ' The placket back always uses layer 104 in colUBack. Only the hip X is set, so BSideHip.Y
        ' keeps its earlier value.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ''//Set Sheath Skirt Back side body point
        BSideHip.X = BSideWaist.X

        ' The hemline is computed from the vertical hip point just set.
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        DrawMarkings(BSideWaist, BSideHem)

        ' The side vent is drawn from waist through hip to hem on the back's own layer and colour.
        DrawBackSideVent(BSideHem.Y, BSideWaist, BSideHip, BSideHem, 104, colUBack)

        '//Draw Back Skirt Hemline Shape
        SkirtBackHemShapes(CbHem, BSideHem)

        ''//Draw Kick Pleat
        If udtStyle.BKickPleat = True Then
            ' The kick pleat is placed at the back side hem's Y.
            DrawBackKickPleat(BSideHem.Y)
        End If

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Flared Sheath Front Skirt Pattern
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathFlaredSkirtFront(ByRef CfHem As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

        ' GetExtensions fills both values. Only dBndExt is read below, for neckline style 29.
        Dim dBndExt As Double, dFtExt As Double = 0
        GetExtensions(dBndExt, dFtExt)
        ''//Set Flared Front Side Hem Point and Draw Hemline
        Select Case giGarmentType
            ' The layer and colour choice matches the straight front: layer 100 for upper work and
            ' layer 108 for lining.
            Case 1, 2, 4, 14  '//Bodice/Blouse/Jacket/Vest
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                End Select
            Case 5 '//Sleeves
            Case 6 '//Collar
            Case 7 '//Necktie
        End Select

        ' When FlareDepth is 0 the flare starts at the waist. INCHtoRAD turns HemFlare into an
        ' angle for the waist-to-hem seam. LinePt then writes a new FSideHem at the measured seam
        ' length, with the angle negated on side 0 and positive on side 1.
        If udtSetting.FlareDepth = 0 Then
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    LinePt(FSideWaist, FSideHem, LegLength, dAngle, FSideHem)
            End Select

            ' The seam is skipped when waist and flared hem end up level.
            If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                AddLineBP(FSideWaist, FSideHem)
            End If

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            ' When the flare starts above the hip, LocatePtArc finds FMidHip on the waist-to-hip
            ' arc using FlareDepth. Only the arc from waist to FMidHip is drawn, and the flare
            ' then starts from that point.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FMidHip)
            dpP1.X = FMidHip.X : dpP1.Y = FMidHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FMidHip)

            ' The reference point lies directly below FMidHip at hem level. The HemFlare angle is
            ' therefore measured from vertical, not from the old seam direction.
            dpP1.X = FMidHip.X : dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FMidHip, FSideHem)

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            ' When the flare starts exactly at the hip, the full waist-to-hip arc is drawn and the
            ' flare swings from the hip.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            dpP1.X = FSideHip.X : dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FSideHip, dpP1, udtSetting.HemFlare)
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FSideHip, FSideHem)

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            ' When the flare starts below the hip, the arc reaches the hip and a straight line
            ' continues to FMidHip along the hip-to-hem line. Example: FlareDepth 12 and HipDepth
            ' 8 put FMidHip 4 along that line, and the flare starts there.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FMidHip)
            AddLineBP(FSideHip, FMidHip)
            dpP1.X = FMidHip.X : dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select

            AddLineBP(FMidHip, FSideHem)

        End If
        ''//Draw Hemline Curve
        Select Case giFBodySide
            Case 0
                ' The hem curve runs from the centre-front hem, through a point 3 toward the side,
                ' to the flared side hem. Side 0 goes toward negative X, and its arc length plus
                ' gdFHemlineExt becomes gdFHemline.
                dpP1.X = CfHem.X - 3 : dpP1.Y = CfHem.Y
                DrawHemlineCurve(CfHem, dpP1, FSideHem)
                gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
            Case 1
                dpP1.X = CfHem.X + 3 : dpP1.Y = CfHem.Y
                DrawHemlineCurve(CfHem, dpP1, FSideHem)
        End Select

        If udtStyle.FNeckline = 29 Then
            ' Neckline 29 adds a line from (dBndExt, 0) down to the centre-front hem.
            dpP0.X = dBndExt
            dpP0.Y = 0
            AddLineBP(dpP0, CfHem)
        End If

        If udtSetting.SeamAll > 0 Then
            ' The flared hem allowance is drawn only with seam allowance on, using the
            ' centre-front hem level.
            DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, CfHem.Y)
        End If

        ''//Draw Kick Pleat
        If udtStyle.FKickPleat = True Then
            ' The kick pleat is placed at the centre-front hem level.
            DrawFrontKickPleat(CfHem.Y)
        End If

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Flared Sheath Back Skirt Pattern
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathFlaredSkirtBack(ByRef CbHem As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

        ''//Set Flared Back Side Hem Point and Draw Hemline
        Select Case giGarmentType
            ' The back uses layer 104 in colUBack, or layer 112 in colLBack for lining. Other
            ' types and flags leave the layer unchanged.
            Case 1, 2, 4, 14   '//Bodice/Blouse/Jacket/Vest
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 104)
                        gActiveCAD.SetColor(-1, colUBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                End Select
            Case 5 '//Sleeves
            Case 6 '//Collar
            Case 7 '//Necktie
        End Select

        ' The back flare signs are opposite to the front's: side 0 gets +dAngle and side 1 gets
        ' -dAngle. This swings the hem outward for a piece drawn to the left.
        If udtSetting.FlareDepth = 0 Then
            dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
            End Select

            If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                AddLineBP(BSideWaist, BSideHem)
            End If

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            ' When the flare starts above the hip, BMidHip is found on the waist-to-hip arc by
            ' FlareDepth, and the arc is drawn only that far.
            dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BMidHip)
            dpP1.X = BMidHip.X : dpP1.Y = BMidHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BMidHip)
            ' The reference point lies straight below BMidHip at hem level, so the flare angle is
            ' measured from vertical.
            dpP1.X = BMidHip.X : dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BMidHip, BSideHem)

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            ' When the flare starts exactly at the hip, the full arc is drawn to the hip and the
            ' flare swings from there.
            dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            dpP1.X = BSideHip.X : dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BSideHip, BSideHem)

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            ' When the flare starts below the hip, the arc reaches the hip and a line runs to
            ' BMidHip, located FlareDepth - HipDepth along the hip-to-hem line. Example: 12 - 8
            ' gives 4.
            dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BMidHip)
            AddLineBP(BSideHip, BMidHip)
            dpP1.X = BMidHip.X : dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BMidHip, BSideHem)

        End If
        ''//Draw Hemline Curve
        Select Case giBBodySide
            Case 0
                ' The hem curve's middle point lies 3 from the centre-back hem toward the side:
                ' positive X on side 0 and negative X on side 1. Both sides store the arc length
                ' plus gdBHemlineExt in gdBHemline.
                dpP1.X = CbHem.X + 3 : dpP1.Y = CbHem.Y
                DrawHemlineCurve(CbHem, dpP1, BSideHem)
                gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
            Case 1
                dpP1.X = CbHem.X - 3 : dpP1.Y = CbHem.Y
                DrawHemlineCurve(CbHem, dpP1, BSideHem)
                gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
        End Select

        If udtSetting.SeamAll > 0 Then
            ' The hem allowance is drawn only with seam allowance on, at the centre-back hem
            ' level.
            DrawSheathFlaredBackHemline(BSideWaist, BSideHem, CbHem.Y)
        End If

        ''//Draw Kick Pleat
        If udtStyle.BKickPleat = True Then
            ' The back kick pleat is placed at the centre-back hem level.
            DrawBackKickPleat(CbHem.Y)
        End If

    End Sub

End Module
