' modSkirtHemlineShapes routines of modSkirtHemlineShapes.vb that 007, 013 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modSkirtHemlineShapes

    'SKIRT FRONT SS BOX PLEAT
    'Pleats
    'Line / Brush Strokes
    Friend Sub DrawSkirtFrontSsBoxPleat(ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)
        'LOCAL VARIABLES***

        DrawMarkings(FSideHip, FSideHem)

        'Layer 102 / US Front SL Front Waist Dart
        'Layer 108 / LS Front SL Front Waist Dart
        'Layer 4 / US Back SL Back Waist Dart
        'Layer 32 / LS Back SL Back Waist Dart
        'Layer 117 / US Frnt SL1 / LS Frnt SL1
        'Frnt SS Curve
        'Layer 112 / FCn Dart
        dpP0.X = FSideHip.X - udtSetting.PleatWidth
        ' The parameters are named FSideHip and FSideHem, but the princess callers here pass
        ' FLDartPoint and FCenterHem. A parallel line is drawn PleatWidth to the left and closed
        ' at the top by a short horizontal and at the bottom by the pleat hem. For example, top
        ' (10, 0), bottom (10, 20) and PleatWidth 2 give the line (8, 0)-(8, 20).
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

        'Seam allowance
        '3 PieceS / LapPedSide_S / No
        If udtSetting.SeamAll > 0 Then
            'Sketch up lines J-K
            dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            ' The seam-allowance J line is vertical, at PleatWidth + SeamAll left of the hem,
            ' dropping HemWidth. For example, hem (10, 20), PleatWidth 2, SeamAll 0.5 and HemWidth
            ' 1.5 give (7.5, 20)-(7.5, 18.5).
            dpP0.Y = FSideHem.Y
            dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)

            'Cut Lines Only
            'draw K line
            dpP0.X = FSideHem.X
            ' The K line runs back from the hem X to the foot of J at the same depth: (10,
            ' 18.5)-(7.5, 18.5) in the example above.
            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
            dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)
        End If
    End Sub

End Module
