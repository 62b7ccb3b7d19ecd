' modSkirtStyles routines of modSkirtStyles.11.vb that 004 also compile (linked).

Partial Module modSkirtStyles

    ''' <summary>
    ''' Back counterpart of FlouncedSkirtFront, drawn on the back markings layer with centre back on
    ''' X = -gdBodyWidth and the same tier spacing. There is no local error handler, so exceptions
    ''' go to the caller; when FlouncedSkirtFront is the caller, they reach its handler.
    ''' </summary>
    Friend Sub FlouncedSkirtBack()
        gActiveCAD.SetLayer(-1, LStyleBackMarkings) 'new layer
        gActiveCAD.SetColor(-1, colLBack)

        ' Only mnuDress and mnuSkirt fetch dimensions. For any other garment type the points keep
        ' whatever values they already hold, for example from the front routine.
        Select Case giGarmentType
            Case mnuDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, BSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)

            Case mnuSkirt
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, BSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        End Select

        ' The waist is chosen as on the front: casing, elastic darts, or a dart routine by back
        ' dart count, with one plain waist line when there are no darts.
        Select Case udtStyle.LWaist
            Case 3  'elastic casing
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 8  'two elastic darts at side
                DrawElasticBackSkirtDarts(BSideWaist)

            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        Call DrawOneBackSkirtDart()
                    Case 2
                        Call DrawTwoBackSkirtDarts()
                    Case 3
                        Call DrawThreeBackSkirtDarts()
                    Case Else
                        AddLineBP(CbWaistPt, BSideWaist) 'one seam line
                End Select
        End Select


        'side-bottom point
        BSideHem.X = BSideHip.X
        ' The side hem starts at Y 0 below the side hip. LegLength is measured down the centre
        ' back line X = -gdBodyWidth from the waist to the hem line.
        BSideHem.Y = 0.0#

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = BSideHem.Y

        LegLength = LINELENGTH(dpP0, dpP1)

        'center back closure
        Dim C As Double 'circumference increment
        ' C is the tier spacing, (LegLength - HipDepth) / (NumTiers + 2), as on the front.
        ' Example: LegLength 26, HipDepth 8 and one tier give 6, so P0 is 6 and P1 is 12 below hip
        ' level. For other NumTiers values C stays 0 and no centre back line is drawn.
        Select Case udtStyle.NumTiers
            Case 1 '=== ONE TIER BELOW HIP ====
                C = (LegLength - udtSetting.HipDepth) / 3.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                ' The points are located from the hip-level centre back point toward the hem
                ' point, one and two spacings along.
                Call Locate(dpP0, dpP1, C, P0)
                Call Locate(dpP0, dpP1, C * 2.0#, P1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                ' Markings cross the piece at hip level and at each tier point above the new hem,
                ' from centre back to the side.
                Call DrawMarkings(dpP0, BSideHip)
                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)

                dpP0.X = -gdBodyWidth : dpP0.Y = P1.Y
                AddLineBP(dpP0, P1)   'hemline 1

                ' The side hem is raised to the lowest tier point, so the side seam and the
                ' hemline end where the flounce joins.
                BSideHem.X = BSideHip.X
                BSideHem.Y = P1.Y

                ' A dress with BClosure 1 or a skirt with LClosure 4 gets a plain centre back
                ' line. Every other case uses DrawCB and tags the entity added last with
                ' mirror-line data.
                Select Case giGarmentType
                    Case mnuDress
                        Select Case udtStyle.BClosure
                            Case 1 'zipper

                                AddLineBP(CbWaistPt, P1) 'zipper
                            Case Else

                                DrawCB(CbWaistPt, P1)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select

                    Case Else
                        Select Case udtStyle.LClosure
                            Case 4 'tie or buttons

                                AddLineBP(CbWaistPt, P1) 'line
                            Case Else

                                DrawCB(CbWaistPt, P1)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select
                End Select

            ' Two tiers: the length below the hip is split into 4 parts, P0 to P2 are located, and
            ' the body ends at P2.
            Case 2 '=== TWO TIERS BELOW HIP ====
                C = (LegLength - udtSetting.HipDepth) / 4.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Locate(dpP0, dpP1, C, P0)
                Locate(dpP0, dpP1, C * 2.0#, P1)
                Call Locate(dpP0, dpP1, C * 3.0#, P2)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)
                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                Call DrawMarkings(P1, dpP0)

                dpP0.X = -gdBodyWidth : dpP0.Y = P2.Y
                AddLineBP(dpP0, P2)   'hemline 2

                BSideHem.X = BSideHip.X
                BSideHem.Y = P2.Y

                Select Case giGarmentType
                    Case mnuDress
                        Select Case udtStyle.BClosure
                            Case 1 'zipper

                                AddLineBP(CbWaistPt, P2)
                            Case Else
                                DrawCB(CbWaistPt, P2)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select

                    Case Else 'mnuSkirt
                        Select Case udtStyle.LClosure
                            Case 4 'tie or buttons

                                AddLineBP(CbWaistPt, P2)
                            Case Else

                                DrawCB(CbWaistPt, P2)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select
                End Select

            ' Three tiers: the length below the hip is split into 5 parts, P0 to P3 are located,
            ' and the body ends at P3.
            Case 3 '=== THREE TIERS BELOW HIP ====
                C = (LegLength - udtSetting.HipDepth) / 5.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Call Locate(dpP0, dpP1, C, P0)
                Call Locate(dpP0, dpP1, C * 2.0#, P1)
                Call Locate(dpP0, dpP1, C * 3.0#, P2)
                Call Locate(dpP0, dpP1, C * 4.0#, P3)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)
                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                Call DrawMarkings(P1, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P2.Y
                Call DrawMarkings(P2, dpP0)

                dpP0.X = -gdBodyWidth : dpP0.Y = P3.Y
                AddLineBP(dpP0, P3)   'hemline 3

                BSideHem.X = BSideHip.X
                BSideHem.Y = P3.Y

                Select Case giGarmentType
                    Case mnuDress
                        Select Case udtStyle.BClosure
                            Case 1 'zipper

                                AddLineBP(CbWaistPt, P3)
                            Case Else
                                DrawCB(CbWaistPt, P3)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select

                    Case Else 'mnuSkirt
                        Select Case udtStyle.LClosure
                            Case 4 'tie or buttons

                                AddLineBP(CbWaistPt, P3)
                            Case Else

                                DrawCB(CbWaistPt, P3)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select
                End Select
        End Select

        ' WaistFit 3 gives one straight side seam. Otherwise an arc runs from waist to hip through
        ' a point 0.25 above the hip, then a line runs down to the side hem.
        Select Case udtStyle.WaistFit
            Case 3 'slim
                AddLineBP(BSideWaist, BSideHem)
            Case Else
                'side seam
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
                AddLineBP(BSideHip, BSideHem)
        End Select
        ' Marks the side hip point.
        FilledRectangleMarking(BSideHip)

        'mark center-back hemline
        dpP1.X = -gdBodyWidth : dpP1.Y = BSideHem.Y
        ' The hemline runs from the side hem to centre back. gdBHemline stores its drawn length
        ' plus gdBHemlineExt.
        AddLineBP(BSideHem, dpP1)
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdBHemlineExt

        'add seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(LStyleBackMarkings, colLBack, bOpenPGons)

        'piece name
        dpP0.X = -(gdBodyWidth - 2.0#)
        ' The piece label sits 2 inside centre back and 4 below the waist.
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, LStyleBackMarkings)

        'separate pieces
        If udtStyle.LStyle = 2 Then 'pencil skirt
            ' A pencil skirt (LStyle 2) uses the offset -(6 + PleatWidth), for example -8 when
            ' PleatWidth is 2. Other styles use the side hip X.
            dpP0.X = -(6.0# + udtSetting.PleatWidth) : dpP0.Y = 0.0#
        Else
            dpP0.X = BSideHip.X : dpP0.Y = 0.0#
        End If
        ' The offset point is handed to SeparatePieces for the back markings layer.
        SeparatePieces(LStyleBackMarkings, dpP0)

    End Sub

End Module
