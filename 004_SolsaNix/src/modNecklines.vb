Module modNecklines
    'Draws the necklines and also draws the center fronts
    Private FExtension, BExtension As Double


    'FrontFinLength contains the length of the center front from waist to shoulder
    'to be used in calculating center front shift for high necklines
    Friend Sub DrawNecklineFront(SideDartAngle As Double, FrontFinLength As Double, BustAdj As Double, HemAllowance As Double, iLayerNum As Integer, LayerColor As Color)
        'Calculate the Bust Adjustment
        BustCupAdjustment(BustAdj)
        'Get neckline opening extension
        GetExtensions(FExtension, BExtension)
        'Calculate the end points of the necklines
        CalcNeckline()
        'Calculate the neck and shoulder points
        CalcNeckShoulderPoints(BustAdj)
        ' Lengths 1 to 3 use the full front length. Every other length shortens both the neckline
        ' and the centre front by CfExtension.
        Select Case udtStyle.ULength
            Case 1, 2, 3
                'Draw the front neckline
                DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength, iLayerNum, LayerColor)
                'Draw the center front
                DrawCenterFront(FrontFinLength, FExtension, HemAllowance, iLayerNum, LayerColor)
            Case Else
                DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength - udtSetting.CfExtension, iLayerNum, LayerColor)
                DrawCenterFront(FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, iLayerNum, LayerColor)
        End Select
    End Sub


    'BackFinLength contains the length of the center back from waist to shoulder
    'to be used in calculating center back shift for high necklines
    Friend Sub DrawNecklineBack(BackFinLength As Double, HemAllowance As Double, iLayerNum As Integer, LayerColor As Color)
        'Get neckline opening extension
        GetExtensions(FExtension, BExtension)
        'Calculate the end points of the necklines
        CalcNeckline()
        'Calculate the neck and shoulder points
        CalcNeckShoulderPoints(0)

        If udtGlobal.InterfaceStyle = 0 Then
            AllFormSettings.EnableNeckShape()
        End If

        ' Back necklines 9 and 10 leave both the back neckline and the centre back undrawn. Styles
        ' 39 and 40 draw only for lengths 0 and 3, always shortened by CbExtension, even for
        ' length 3.
        Select Case udtStyle.BNeckline
            Case 9, 10
                Exit Sub

            Case 39, 40
                Select Case udtStyle.ULength
                    Case 0, 3
                        If gbShelfBra = False Then
                            'Draw the back neckline
                            DrawBackNeckline(BackFinLength - udtSetting.CbExtension, iLayerNum, LayerColor)
                        End If
                        'Draw the center back
                        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, iLayerNum, LayerColor)
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select
        End Select


        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            ' With a shelf bra the back neckline is left out, but the centre back is still drawn.
            If gbShelfBra = False Then
                'Draw the back neckline
                DrawBackNeckline(BackFinLength, iLayerNum, LayerColor)
            End If
            'Draw the center back
            DrawCenterBack(BackFinLength, HemAllowance, iLayerNum, LayerColor)
        Else
            If gbShelfBra = False Then
                'Draw the back neckline
                DrawBackNeckline(BackFinLength - udtSetting.CbExtension, iLayerNum, LayerColor)
            End If
            'Draw the center back
            DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, iLayerNum, LayerColor)
        End If
    End Sub

    ''' <summary>
    ''' Raglan drawing always shortens both centre lines by their extensions, whatever the length.
    ''' The layers are fixed at 100 (front) and 104 (back). No bust cup adjustment is run here.
    ''' </summary>
    Friend Sub RaglanNecklines(BustAdj As Double, FinLength As Double, BackFinLength As Double, HemAllowance As Double)
        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        GetExtensions(FExtension, BExtension)

        'Draw the front neckline
        If udtStyle.FNeckline <> 29 Then
            ' Front neckline 29 skips only the neckline; the centre front is still drawn.
            DrawRaglanFrontNeckline(FinLength, BustAdj)
        End If
        'Draw the center front
        DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)

        'Draw the back neckline
        DrawRaglanBackNeckline()
        'Draw the center back
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, 104, colUBack)
    End Sub
End Module
