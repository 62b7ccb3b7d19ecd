' Members of 005's modNecklines that the code compiled into 004 calls and no module compiled into 004
' holds: copied from 005_BriroRia/src/modNecklines.vb as they stand.
Partial Module modNecklines


    'The oversized shirts are similar to the Raglan styles and their necklines are drawn accordingly
    Friend Sub OversizedShirtNecklines(ByVal FrontFinLength As Double,
                                       ByVal BackFinLength As Double,
                                       ByVal HemAllowance As Double)
        'Get Neck, Shoulder and Extension values
        CalcNeckline()
        CalcNeckShoulderPoints()
        GetExtensions(FExtension, BExtension)

        'Now adjust the Back Neckpoint Y to be the same as the Front Neckpoint Y
        gdpBNeckPt.Y = gdpFNeckPt.Y

        'Draw the Front Neck and FCuttons
        If udtStyle.FNeckline <> 29 Then '29 = neckline is None
            ' The oversized front neckline and CF use the full length. Only the back subtracts its
            ' extension.
            DrawFrontNeckline(FrontFinLength, 100, colUFront) 'draw front neckline 
        End If
        ' The front is on layer 100 and the back on layer 104.
        DrawCenterFront(FrontFinLength, FExtension, HemAllowance, 100, colUFront) 'draw Fcutton 

        'Draw the Back Neck and BCuttons
        DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 104, colUBack) 'draw back neckline
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack) 'draw Bcutton

    End Sub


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

End Module
