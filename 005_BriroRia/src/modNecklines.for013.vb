' modNecklines routines of modNecklines.vb that 013 also compile (linked).

Partial Module modNecklines

    ''' <summary>
    ''' Draw Backneck Curve and center back lines (BCctr & Cbuttons)
    ''' The Button tabs are originally drawn full hight
    ''' Back extensions and neck facings are cleaned up in Complete Garment module
    ''' </summary>
    Friend Sub DrawNecklineBack(ByVal BackFinLength As Double, ByVal HemAllowance As Double,
                                    ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        GetExtensions(FExtension, BExtension)
        CalcNeckline()
        CalcNeckShoulderPoints()

        'Draw the backneck curve
        If giGarmentType = 3 Then
            DrawBackNeckline(BackFinLength, iLayerNum, LayerColor) 'If a Dress, draw backneck curve full length
        Else
            DrawBackNeckline(BackFinLength - udtSetting.CbExtension, iLayerNum, LayerColor) 'Draw backneck curve less Back extensions
        End If

        'Draw the back center lines (BCctr & Cbuttons).
        If giGarmentType = 3 Then '(Dress) The CB is Full length and should be drawn with full length Hem
            DrawCenterBack(BackFinLength, HemAllowance, BExtension, iLayerNum, LayerColor)
        Else
            ' This only replaces the local copy of the hem allowance, and only in the non-dress
            ' branch. The dress branch keeps the value passed in.
            If udtStyleText.UStyle = "Tie Front" Then HemAllowance = udtSetting.HemWidth '(this style has no back extension)
            DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, iLayerNum, LayerColor)
        End If
    End Sub

End Module
