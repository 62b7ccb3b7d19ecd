' modArmholeCalculations routines of modArmholeCalculations.vb that 007 also compile (linked).

Partial Module modArmholeCalculations

    ''' <summary>
    ''' Finds the shared point LArmMid, draws the lower front armhole through it and keeps its
    ''' length in gdFArmBot. Unless UStyle is Spaghetti Strap, the total adds gdFArmTop, so that
    ''' must already be set.
    ''' </summary>
    Friend Sub DrawLowerFrontArmhole(ByRef ArmscyeBottom As Point2d, ByRef FArmDepth As Point2d)
        GetFrontLowerArmholePoint(ArmscyeBottom, FArmDepth, LArmMid)
        AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
        gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

        If giGarmentType <> 12 Then ' Coat
            ' The notch test reads BodiceStyle, while the length test below reads UStyle.
            If udtStyleText.BodiceStyle <> "Spaghetti Strap" Then ' close strap
                FilledRectangleMarking(ArmscyeBottom)
            End If
        End If
        If udtStyleText.UStyle = "Spaghetti Strap" Then
            gdFArmLength = gdFArmBot
        Else
            gdFArmLength = gdFArmTop + gdFArmBot
        End If
    End Sub

    ''' <summary>
    ''' The back follows the same steps with the gdBArm values and a filled circle marking.
    ''' </summary>
    Friend Sub DrawLowerBackArmhole(ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d)
        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)

        If giGarmentType <> 12 Then ' Coat
            FilledCircleMarking(ArmscyeTop)
        End If

        If udtStyleText.UStyle = "Spaghetti Strap" Then
            gdBArmLength = gdBArmBot
        Else
            gdBArmLength = gdBArmTop + gdBArmBot
        End If
    End Sub

End Module
