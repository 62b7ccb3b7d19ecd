' modSkirtStyles routines of modSkirtStyles.13.vb that 004 also compile (linked).

Partial Module modSkirtStyles

    ''' <summary>
    ''' Draws the front wrap facing on layer 129, shaped by SkirtWrapShape and the hem sweep. The
    ''' parameters are ByVal, so changes to FSideHem, FExtension and CfWaistPt stay inside this
    ''' call, while FSideHip is the module-level point.
    ''' </summary>
    Friend Sub SkirtFrontFacing(ByVal CfWaistPt As Point2d, ByVal CfHem As Point2d, ByVal FSideHem As Point2d, ByVal FExtension As Double)
        Dim dLength As Double

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' The hemline is worked out from CfHem, the module-level FSideHip and FSideHem before any
        ' sweep change.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        ' Sweep 2 flares the hem: the side hem is placed again HipDepth from the side hip, along
        ' the hip-to-hem line turned by -dAngle. INCHtoRAD turns HemFlare into that angle. Sweep 3
        ' moves the side hem 1 inward and onto Y 0.
        Select Case udtStyle.HemlineSweep

            Case 2
                'Skirt With Flared Hem
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip,
                                   FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

                dpP0.X = -udtMeas.BustPoint : dpP0.Y = CfWaistPt.Y
                dpP1.X = dpP0.X : dpP1.Y = FSideHem.Y

                dAngle = INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)
                LinePt(FSideHip, FSideHem, udtSetting.HipDepth, -dAngle, FSideHem)

            Case 3
                'Back Skirt Vented
                FSideHem.X = FSideHem.X - 1
                FSideHem.Y = 0
        End Select

        ' Each known shape draws an inner edge, a hem edge and an extension edge. Any other value
        ' draws only the grainline and label, plus seams when the allowance is positive.
        Select Case udtStyle.SkirtWrapShape
            Case 4
                'Petal 1
                dpP0.X = -1 : dpP0.Y = CfWaistPt.Y
                ' The inner edge runs at X -1 from the waist to FacingWidth above the hem. dpP1
                ' keeps its lower end, and the vented and straight branches join to that point.
                dpP1.X = -1 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)

                ' Curve hem: P0 is FacingWidth from the side hem toward the hip. An arc runs from
                ' the inner edge bottom through a point 3 further out to P0, and the hem curves
                ' from CfHem through a point 3 left of it to the side hem.
                Select Case udtStyle.HemlineSweep
                    Case 2
                        'Curve Hem
                        Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
                        AddLineBP(P0, FSideHem)
                        dpP0.X = -1 : dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                        dpP1.X = -4 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                        AddArcBP(dpP0, dpP1, P0)
                        dpP0.X = CfHem.X - 3 : dpP0.Y = CfHem.Y
                        AddArcBP(CfHem, dpP0, FSideHem)
                    Case 3
                        'Vented
                        dpP0.X = FSideHem.X - 0.5 : dpP0.Y = dpP1.Y
                        ' Vented: the facing top corner sits 0.5 inside the side hem X and joins
                        ' both the side hem and the inner edge bottom, then the hem line closes
                        ' the shape.
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                    Case Else
                        'Straight
                        dpP0.X = FSideHem.X : dpP0.Y = dpP1.Y
                        ' Straight: the same corner sits directly above the side hem.
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                End Select


                ' The waist runs from the inner edge to FExtension. An arc then leaves the
                ' extension waist through a point 0.25 below it and ends at X 0 on the hem line.
                dpP0.X = -1 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y - 0.25
                dpP2.X = 0 : dpP2.Y = CfHem.Y
                AddArcBP(dpP0, dpP1, dpP2)

            Case 6
                '2 Petals
                GetHip(FHip, 0)
                ' Two petals: GetHip fills FHip, and the side hem goes to X -FHip on Y 0. The
                ' extension is twice FDartPosition, so 3 gives 6.
                FSideHem.X = -FHip
                FSideHem.Y = 0
                FExtension = udtSetting.FDartPosition * 2

                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y - 0.25
                AddArcBP(dpP0, dpP1, FSideHem)
                ' The side edge rises FacingWidth from the hem, then arcs back to the centre-front
                ' waist through a point 0.25 below it.
                dpP0.X = FSideHem.X : dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
                AddLineBP(dpP0, FSideHem)
                dpP0.X = FSideHem.X : dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
                dpP1.X = 0 : dpP1.Y = CfWaistPt.Y - 0.25
                dpP2.X = 0 : dpP2.Y = CfWaistPt.Y
                AddArcBP(dpP0, dpP1, dpP2)
            Case 5
                'Panels IntoSkirt Back
                dpP1.X = 0 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                ' The inner edge lies on X 0 from the waist to FacingWidth above the hem, and dpP1
                ' again keeps its lower end.
                AddLineBP(CfWaistPt, dpP1)
                Select Case udtStyle.HemlineSweep
                    Case 2
                        'Curve Hem
                        Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
                        AddLineBP(P0, FSideHem)
                        dpP0.X = 0 : dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                        dpP1.X = -3 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                        AddArcBP(dpP0, dpP1, P0)
                        dpP0.X = CfHem.X - 3 : dpP0.Y = CfHem.Y
                        AddArcBP(CfHem, dpP0, FSideHem)
                    Case 3
                        'Vented
                        dpP0.X = FSideHem.X - 0.5 : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                    Case Else
                        'Straight
                        dpP0.X = FSideHem.X : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                End Select

                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                ' The extension edge is scalloped with 10 arcs, each LegLength / 10 tall and
                ' bulging to FExtension + 0.5 at mid height. Example: LegLength 30 gives 3, so the
                ' first arc runs from the waist to 3 below it through a point 1.5 below.
                LegLength = LINELENGTH(CfWaistPt, CfHem)
                dLength = LegLength / 10
                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                For i As Integer = 1 To 10
                    dpP1.X = FExtension + 0.5 : dpP1.Y = dpP0.Y - (dLength / 2)  '0.5 radius
                    dpP2.X = FExtension : dpP2.Y = dpP0.Y - dLength
                    AddArcBP(dpP0, dpP1, dpP2)
                    ' The start point moves down one scallop so the arcs join end to end. After
                    ' ten arcs the edge ends at CfWaistPt.Y - LegLength.
                    dpP0.Y = dpP0.Y - dLength
                Next i
                dpP0.X = FExtension : dpP0.Y = CfHem.Y
                ' The hem is closed from CfHem to the foot of the extension.
                AddLineBP(CfHem, dpP0)
            Case 2
                ' The inner edge runs at X -1 and the hem follows the sweep. A straight diagonal
                ' then runs from the extension waist to X 0 on the hem line.
                dpP0.X = -1 : dpP0.Y = CfWaistPt.Y
                dpP1.X = -1 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
                Select Case udtStyle.HemlineSweep
                    Case 2
                        'Curve Hem
                        Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
                        AddLineBP(P0, FSideHem)
                        dpP0.X = -1 : dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                        dpP1.X = -4 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                        AddArcBP(dpP0, dpP1, P0)
                        dpP0.X = CfHem.X - 3 : dpP0.Y = CfHem.Y
                        AddArcBP(CfHem, dpP0, FSideHem)
                    Case 3
                        'Vented
                        dpP0.X = FSideHem.X - 0.5 : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                    Case Else
                        'Straight
                        dpP0.X = FSideHem.X : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                End Select

                dpP0.X = -1 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                dpP1.X = 0 : dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)

            Case 3
                'Round Back
                dpP1.X = 0 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                ' Round back: the inner edge lies on X 0.
                AddLineBP(CfWaistPt, dpP1)
                Select Case udtStyle.HemlineSweep
                    Case 2
                        'Curve Hem
                        Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
                        AddLineBP(P0, FSideHem)
                        dpP0.X = 0 : dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                        dpP1.X = -3 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                        AddArcBP(dpP0, dpP1, P0)
                        dpP0.X = CfHem.X - 3 : dpP0.Y = CfHem.Y
                        AddArcBP(CfHem, dpP0, FSideHem)
                    Case 3
                        'Vented
                        dpP0.X = FSideHem.X - 0.5 : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                    Case Else
                        'Straight
                        dpP0.X = FSideHem.X : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                End Select

                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                ' The extension runs straight down to 3 above the hem, then arcs through a point
                ' 2.75 above the hem to half the extension width on the hem line. Example:
                ' FExtension 6 ends the curve at X 3.
                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfHem.Y + 3
                AddLineBP(dpP0, dpP1)

                dpP0.X = FExtension : dpP0.Y = CfHem.Y + 3
                dpP1.X = FExtension : dpP1.Y = CfHem.Y + 2.75
                dpP2.X = FExtension / 2 : dpP2.Y = CfHem.Y
                AddArcBP(dpP0, dpP1, dpP2)
                AddLineBP(CfHem, dpP2)

        End Select
        ' The grainline runs at X 1 from 2 below the waist to 10 above the hem, and the label
        ' starts at its top.
        dpP0.X = 1 : dpP0.Y = CfWaistPt.Y - 2
        dpP1.X = 1 : dpP1.Y = CfHem.Y + 10
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 1 : dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Wrap Facing Front"
        DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        ' Garment type 6 separates the pieces by 35, and every other type by 15.
        Select Case giGarmentType
            Case 6
                dpP0.X = 35 : dpP0.Y = 0
            Case Else
                dpP0.X = 15 : dpP0.Y = 0
        End Select
        SeparatePieces(129, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the darted dress skirt back on layer 112 from dress dimensions. The order is: hemline,
    ''' back seams, darts, waist line, side seam arc through a point 0.25 above the hip, then the
    ''' lower side edge, hem shapes, seams, kick pleat and label.
    ''' </summary>
    Friend Sub DressStraightDartedSkirtBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip,
                                FWaist, BWaist, FCwd, BCwd, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        ' The darts are drawn only for a positive count, but the straight waist line is added
        ' either way.
        If udtStyle.NumBWaistDarts > 0 Then DressBackWaistDarts()
        AddLineBP(CbWaistPt, BSideWaist)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)

        ' SsBoxPleat replaces the lower side seam with the box pleat routine.
        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        FilledRectangleMarking(BSideHip)
        SkirtBackHemShapes(CbHem, BSideHem)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        ' The kick pleat is drawn after AddSeams has run.
        If udtStyle.BKickPleat Then DrawBackKickPleat(0)
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' A pencil skirt is offset by -(6 + PleatWidth). Other styles use the front side hip X.
        If udtStyle.LStyle = 2 Then
            dpP0.X = -(6 + udtSetting.PleatWidth) : dpP0.Y = 0
        Else
            dpP0.X = FSideHip.X : dpP0.Y = 0
        End If
        SeparatePieces(112, dpP0)
    End Sub

End Module
