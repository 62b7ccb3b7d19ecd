' modNecklines routines of modNecklines.vb that 004, 013 also compile each (linked).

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
#If VELROVEX Then
            DrawCenterFront(0, FrontFinLength, FExtension, iLayerNum, LayerColor)
#Else
            DrawCenterFront(FrontFinLength, FExtension, HemAllowance, iLayerNum, LayerColor)
#End If
        Else
#If VELROVEX Then
            DrawCenterFront(0, FrontFinLength - udtSetting.CfExtension, FExtension, iLayerNum, LayerColor)
#Else
            DrawCenterFront(FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, iLayerNum, LayerColor)
#End If
        End If
    End Sub

End Module
