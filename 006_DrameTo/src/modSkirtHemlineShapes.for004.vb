' modSkirtHemlineShapes routines of modSkirtHemlineShapes.vb that 004 also compile (linked).

Partial Module modSkirtHemlineShapes

    ''' <summary>
    ''' Draws the front princess hem on two layer and colour pairs: layer 2 for the right half and
    ''' layer 0 for the left. Each half draws its dart leg down to FLDartPoint with a hashmark
    ''' there, plus a line from the center hem point back to it. The right half closes with an arc
    ''' or a line to FSideHem, and the left half with a line to CfHem. The points are passed ByRef
    ''' but only read.
    ''' </summary>
    Friend Sub SkirtFrontPrincessHemShapes(ByRef CfHem As Point2d,
                                           ByRef FCenterHem As Point2d,
                                           ByRef WaistRightDart As Point2d,
                                           ByRef WaistLeftDart As Point2d,
                                           ByRef FLDartPoint As Point2d,
                                           ByRef FSideHem As Point2d)

        Const ARCDEPTH As Double = 0.25

        gActiveCAD.SetLayer(-1, 2)
        gActiveCAD.SetColor(-1, colUSFront)


        'RIGHT   X - HORZ
        Call AddLineBP(WaistLeftDart, FLDartPoint)
        Call FilledRectangleMarking(FLDartPoint)    'CREATES A HASHMARK Y AXIS PERP TO LINE

        Call AddLineBP(FCenterHem, FLDartPoint)

        If udtSetting.CfExtension > 0 Then

            ' With a center front extension the hem curves through a point 0.25 in from FCenterHem
            ' at CfHem's hem level; for example, FCenterHem.X 10 gives dpP1.X 9.75. Any earlier
            ' value in dpP1 is overwritten.
            dpP1.X = FCenterHem.X - ARCDEPTH
            dpP1.Y = CfHem.Y

            Call AddArcBP(FCenterHem, dpP1, FSideHem)
        Else
            Call AddLineBP(FSideHem, FCenterHem)
        End If

        'LEFT
        gActiveCAD.SetLayer(-1, 0)
        gActiveCAD.SetColor(-1, colUFront)
        Call AddLineBP(WaistRightDart, FLDartPoint)
        Call FilledRectangleMarking(FLDartPoint)    'CREATES A HASHMARK Y AXIS PERP TO LINE
        Call AddLineBP(FCenterHem, FLDartPoint)
        Call AddLineBP(CfHem, FCenterHem)


    End Sub

    ''' <summary>
    ''' Mirrors the front routine on layers 3 and 1 using BLDartPoint. Here the arc point lies 0.25
    ''' outward in X and at BCenterHem's own height rather than the center back hem's.
    ''' </summary>
    Friend Sub SkirtBackPrincessHemShapes(ByRef CbHem As Point2d,
                                          ByRef BCenterHem As Point2d,
                                          ByRef WaistLeftDart As Point2d,
                                          ByRef WaistRightDart As Point2d,
                                          ByRef BLDartPoint As Point2d,
                                          ByRef BSideHem As Point2d)

        Const ARCDEPTH As Double = 0.25

        gActiveCAD.SetLayer(-1, 3)
        gActiveCAD.SetColor(-1, colUSBack)

        'RIGHT     X - HORZ    Y - VERTS
        Call AddLineBP(BLDartPoint, WaistRightDart)
        Call FilledRectangleMarking(BLDartPoint)    'CREATES A HASHMARK Y AXIS PERP TO LINE
        Call AddLineBP(BCenterHem, BLDartPoint)

        If udtSetting.CbExtension > 0 Then

            dpP1.X = BCenterHem.X + ARCDEPTH
            dpP1.Y = BCenterHem.Y

            Call AddArcBP(BCenterHem, dpP1, BSideHem)
        Else

            If udtStyle.HemlineTreatment > 0 Then
                Call AddLineBP(BSideHem, BCenterHem)
            Else
                Call AddLineBP(BSideHem, BCenterHem)
            End If

        End If

        'LEFT      X - HORZ    Y - VERTS
        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)
        Call AddLineBP(BLDartPoint, WaistLeftDart)
        Call FilledRectangleMarking(BLDartPoint)    'CREATES A HASHMARK Y AXIS PERP TO LINE
        Call AddLineBP(BCenterHem, BLDartPoint)
        Call AddLineBP(CbHem, BCenterHem)

    End Sub

End Module
