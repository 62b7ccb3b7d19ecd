Module modNecklines

    'Name of File: modNeckline.bas

    'Rev 1.00.00
    '10/11/00
    'Special Notes:
    '3/31/05 - Entire neckline was flat.  I added a shoulder drape.
    '************************************************************

    Dim FExtension As Double
    ''' <summary>
    ''' Shared by every procedure here and refilled by each GetExtensions call, so no value carries
    ''' over between pieces.
    ''' </summary>
    Dim BExtension As Double

    Friend Sub DrawNecklineFront(ByVal FrontFinLength As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'Get extensions
        GetExtensions(FExtension, BExtension)

        'Calculate neckline and shoulder points.
        CalcNeckline()
        CalcNeckShoulderPoints()

        'Print the front neckline
        DrawFrontNeckline(FrontFinLength - udtSetting.CfExtension, iLayerNum, LayerColor)

        'Print the front center line
        DrawCenterFront(FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, iLayerNum, LayerColor)

    End Sub

    ''' <summary>
    ''' With a back yoke, neither the back neckline nor the centre back line is drawn here.
    ''' </summary>
    Friend Sub DrawNecklineBack(ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'Get extensions
        GetExtensions(FExtension, BExtension)

        'Calculate neckline and shoulder points.  Note this same proc was used for the front piece.
        CalcNeckline()
        CalcNeckShoulderPoints()

        'Print the back neckline.
        Select Case udtStyleText.UStyle

            ' A formal vest gets no back neckline and no centre back line, and returns before the
            ' hem adjustment below.
            Case "Formal Vest"
                'Nothing more is drawn.
                Exit Sub

            Case Else
                'Draw the neckline normally.
                If Not udtStyle.BYoke Then DrawBackNeckline(iLayerNum, LayerColor)

        End Select

        ' Hem shape 5 shortens the back by the front hem depth before CbExtension is taken off.
        ' For example, 20 less a depth of 2 gives 18.
        If udtStyle.HemShape = 5 Then
            BackFinLength = BackFinLength - udtSetting.FrontHemDepth
        End If

        'Print the back center line
        If Not udtStyle.BYoke Then DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, iLayerNum, LayerColor)

    End Sub

    Friend Sub PeplumFrontNeckline(ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'Calculate neckline and shoulder points.
        CalcNeckline()
        CalcNeckShoulderPoints()

        'Get extensions
        GetExtensions(FExtension, BExtension)

        'Print the front neckline
        DrawFrontNeckline(FrontFinLength - udtSetting.CfExtension, 100, colUFront)

        'Print the front center line
        DrawCenterFront(FrontFinLength - udtSetting.CfExtension, FExtension, udtSetting.SeamAll, iLayerNum, LayerColor)

    End Sub

    Friend Sub PeplumBackNeckline(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'Calculate neckline and shoulder points.
        CalcNeckline()
        CalcNeckShoulderPoints()

        'Get extensions
        GetExtensions(FExtension, BExtension)

        'Print the back neckline
        If Not udtStyle.BYoke Then DrawBackNeckline(iLayerNum, LayerColor)

        If udtStyle.HemShape = 5 Then
            BackFinLength = BackFinLength - udtSetting.FrontHemDepth
        End If

        'Print the back center line
        If Not udtStyle.BYoke Then DrawCenterBack(BackFinLength - udtSetting.CbExtension, udtSetting.SeamAll, BExtension, 104, colUBack)

    End Sub

    Friend Sub RaglanNecklines(ByVal FinLength As Double, ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        'Calculate neckline and shoulder points.
        CalcNeckline()
        CalcNeckShoulderPoints()

        'Get extensions
        GetExtensions(FExtension, BExtension)

        If udtStyle.HemShape = 5 Then
            ' In raglans hem shape 5 takes off a fixed 3 rather than udtSetting.FrontHemDepth.
            BackFinLength = BackFinLength - 3
        End If

        'Print the neckline
        DrawRaglanFrontNeckline(iLayerNum, LayerColor)

        'Print the front center line
        DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)

        'Print the neckline
        DrawRaglanBackNeckline()
        ' The raglan sleeves (005's, linked) take the neck points under these names.
        gdpFMidNeck = gdpRaglanFMidNeck : gdpBMidNeck = gdpRaglanBMidNeck

        'Print the back center line
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

    End Sub

    ''' <summary>
    ''' The full front length is used here, with no CfExtension taken off.
    ''' </summary>
    Friend Sub OversizedShirtFrontNeckline(ByVal FrontFinLength As Double, ByVal HemAllowance As Double)

        'Calculate neckline and shoulder points.
        CalcNeckline()
        CalcNeckShoulderPoints()

        'Get extensions
        GetExtensions(FExtension, BExtension)

        ' Both neck points share the front depth. This is set after the point calculations so it
        ' overrides whatever they leave there.
        gdpBNeckPt.Y = gdpFNeckPt.Y

        'Print the front neckline
        DrawFrontNeckline(FrontFinLength, 100, colUFront)

        'Print the front center line
        DrawCenterFront(FrontFinLength, FExtension, HemAllowance, 100, colUFront)

    End Sub

    Friend Sub OversizedShirtBackNeckline(ByVal BackFinLength As Double, ByVal HemAllowance As Double)

        'Calculate neckline and shoulder points.
        CalcNeckline()
        CalcNeckShoulderPoints()

        'Get extensions
        GetExtensions(FExtension, BExtension)

        ' Same depth matching as the oversized front, so both pieces meet at one neck height.
        gdpBNeckPt.Y = gdpFNeckPt.Y

        'Print the back neckline
        DrawBackNeckline(104, colUBack)

        'Print the back center line
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

    End Sub

End Module
