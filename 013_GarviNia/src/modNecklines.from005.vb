' Members of 005's modNecklines that the code compiled into 013 calls and no module compiled into 013
' holds: copied from 005_BriroRia/src/modNecklines.vb as they stand.
Partial Module modNecklines


    ''' <summary>
    ''' Draw the garment's front neckline/opening shapes and center front lines (FCctr & Lap Lines)
    ''' </summary>
    Friend Sub DrawNecklineFront(ByVal FrontFinLength As Double, ByVal HemAllowance As Double,
                                    ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        GetExtensions(FExtension, BExtension)
        CalcNeckline()
        CalcNeckShoulderPoints()

        'Draw the appropriate neckline or opening shape
        If udtStyle.FNeckline <> 29 Then '29 = neckline is None
            ' Cropped lengths 3 and 4 draw the front neckline at the full finished length. Every
            ' other length subtracts the CF extension.
            If udtStyle.ULength = 3 Or udtStyle.ULength = 4 Then
                DrawFrontNeckline(FrontFinLength, iLayerNum, LayerColor)
            Else
                DrawFrontNeckline(FrontFinLength - udtSetting.CfExtension, iLayerNum, LayerColor)
            End If
        End If
        'Draw the Center Front Lines (FCctr & Lap Lines)
        'The puzzle closures have no CF lines, so skip drawing the FC Center lines here
        If udtStyleText.UStyle = "Puzzle" Then Exit Sub
        If giGarmentType = 3 Or giGarmentType = 5 Then '(TUTU, Dress) The CF is Full length and should be drawn with full length Hem
            DrawCenterFront(FrontFinLength, FExtension, HemAllowance, iLayerNum, LayerColor)
        Else
            DrawCenterFront(FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, iLayerNum, LayerColor)
        End If
    End Sub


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
