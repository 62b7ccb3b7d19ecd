' modNecklines routines of modNecklines.vb that 004 also compile (linked).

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

End Module
