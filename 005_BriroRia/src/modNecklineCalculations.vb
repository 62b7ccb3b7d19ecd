Module modNecklineCalculations
    Private dpP1 As modStructures.Point2d
    Private FShHt, Ff, FSw, FShRise As Double 'variables for neckline and front shoulder calcs
    Private RiseA, RiseB As Double 'variables for neckline and front shoulder calcs
    Private Fb, BShHt, Bsw, Neck As Double 'variables for back neckline and front shoulder calcs
    Private FUDartPoint As modStructures.Point2d 'point of upper dart on pattern
    Private FLDartPoint As modStructures.Point2d 'point of lower dart on pattern
    Friend Sub GetCfNeckPoint(ByRef CfNeckPt As modStructures.Point2d)
        ' FUDartPoint must be filled before the Strapped case reads it below.
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Select Case udtStyle.FNeckline
            Case 7, 32 'Square & Pointed
                CfNeckPt.X = 0.0
                CfNeckPt.Y = udtMeas.Cf + 1.0
            Case 8 'deep v
                CfNeckPt.X = 0.0
                CfNeckPt.Y = udtMeas.Cf - 4.0
            Case 23, 4 'deep u
                CfNeckPt.X = 0.0
                CfNeckPt.Y = udtMeas.Cf + 1.0 / 2
            Case 21 'shawl
                CfNeckPt.X = 0.0
                CfNeckPt.Y = udtMeas.Cf - udtSetting.CollarWidth
            Case 9, 10, 18 'slight v
                CfNeckPt.X = 0.0
                ' For example ButtonWidth 0.75 and FNeckDepth 2 give Cf - 0.5 - 1.75 - 2 = Cf -
                ' 4.25.
                CfNeckPt.Y = udtMeas.Cf - 1.0 / 2 - (udtSetting.ButtonWidth + 1.0) - udtSetting.FNeckDepth
            Case 5
                Select Case udtStyleText.UStyle
                    Case "Strapped"
                        CfNeckPt.X = 0.0
                        'only one inch from the apex of the dart had it on the last pattern.
                        'needed to break the art back to this point when shifting the dart to the neck.
                        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
                        ' This keeps the strapped neck point at least 1 above the upper dart
                        ' point.
                        If CfNeckPt.Y < FUDartPoint.Y + 1.0 Then
                            CfNeckPt.Y = FUDartPoint.Y + 1.0
                        End If
                    Case Else
                        CfNeckPt.X = 0.0
                        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
                End Select
            Case Else
                CfNeckPt.X = 0.0
                CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        End Select
    End Sub
    Friend Sub GetCbNeckPoint(ByRef CbNeckPt As modStructures.Point2d)
        Select Case udtStyle.BNeckline
            Case 17
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - udtSetting.CollarWidth
            Case 13
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb + 1 / 2
                If CbNeckPt.Y > gdpBShldPt.Y Then
                    CbNeckPt.Y = gdpBShldPt.Y - 1
                End If
            Case 16 'turtleneck
                Dim Chestline As Double
                ' This is halfway between the back shoulder and arm depth, moved by BChestLevel
                ' and Armdrop.
                Chestline = gdpBShldPt.Y - (gdpBShldPt.Y - gdpBArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
                CbNeckPt.X = -gdBodyWidth
                ' This subtracts from the value the caller passed in, so the result depends on
                ' CbNeckPt.Y on entry.
                CbNeckPt.Y -= udtSetting.BNeckDepth
                If CbNeckPt.Y < Chestline Then CbNeckPt.Y = Chestline + 1.0
            Case 4
                CbNeckPt.X = -gdBodyWidth
                ' This reads gdpBNeckPt, so CalcNeckShoulderPoints must run first. Cases 13 and 16
                ' likewise read gdpBShldPt.
                CbNeckPt.Y = gdpBNeckPt.Y - 1 / 2
            Case 7, 14
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - 1 / 2 - (udtSetting.ButtonWidth + 1) - udtSetting.BNeckDepth
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Dolman", "Kimono", "Casual Shirt", "Oversized Shirt", "Caftan"
                        CbNeckPt.X = -gdBodyWidth
                        CbNeckPt.Y = gdpBNeckPt.Y - 1 / 2 - udtSetting.BNeckDepth
                    Case Else
                        CbNeckPt.X = -gdBodyWidth
                        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
                End Select
        End Select

        'Updating Backneck Depth for Raglan
        Select Case giGarmentType
            ' This runs after the neckline choice, so for these styles it replaces any depth set
            ' above with Cb - 1.625.
            Case 13, 14
                Select Case udtStyleText.UStyle
                    Case "Raglan", "Sleeper"
                        CbNeckPt.X = -gdBodyWidth
                        CbNeckPt.Y = udtMeas.Cb - 1.625
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' This must run before CalcNeckShoulderPoints, which reads Ff, FSw, FShHt, FShRise, Fb, Bsw,
    ''' BShHt and Neck from here.
    ''' </summary>
    Friend Sub CalcNeckline()
        'shoulder slope math            Sin=C/H    fShHeight+37button(X)+15yoke(G)              Cos=C/H
        'Ff=udtMeas.Cf + 1 / 2    +squared-C2^2\    +udtStyle.ButtonWidth+ udtStyle.YokeWidth    =SQRT(Fslope^2-(fsw*2)^2)
        udtMeas.ShLth = Math.Round((udtMeas.FWidth - udtMeas.NeckCir / Math.PI) / 2 - 5 / 8, 2)
        ' 6 / 4 is 1.5; in VB "/" always yields a Double, so halves and quarters written as
        ' fractions here never truncate to 0.
        Ff = udtMeas.Cf + 6 / 4 + udtSetting.FNeckPoint
        FSw = udtMeas.FWidth / 2
        ' This needs gdFSlope >= FSw; otherwise Math.Sqrt returns NaN and every point built from
        ' FShHt is NaN.
        FShHt = System.Math.Sqrt(System.Math.Pow(gdFSlope, 2) - System.Math.Pow(FSw, 2)) + udtSetting.FShoulderPoint
        'RiseA=newlength+30(ease)
        'RiseB=shoulder length-RiseA
        RiseA = Ff - FShHt
        ' This is negative when RiseA is longer than ShLth, and then Math.Sqrt below returns NaN
        ' for FShRise.
        RiseB = System.Math.Pow(udtMeas.ShLth, 2) - System.Math.Pow(RiseA, 2)  'shoulder length-RiseA
        'rise = front width - sqrt(B)
        FShRise = FSw - Math.Sqrt(RiseB)
        'Fslope^2-Fsw^2 +30(Y)
        Fb = udtMeas.Cb + 1 / 2 + udtSetting.BNeckPoint
        Bsw = udtMeas.BWidth / 2
        'BSlope^2-Fsw^2+15(Z)
        BShHt = System.Math.Sqrt(System.Math.Pow(gdBSlope, 2) - System.Math.Pow(udtMeas.BWidth / 2, 2)) + udtSetting.BShoulderPoint
        'Measurement+1/2(ease)
        Neck = ((udtMeas.NeckCir + 1) / 2 - 1) / 2
    End Sub
    ''' <summary>
    ''' gdpFNeckPt and gdpBNeckPt must already be set by CalcNeckShoulderPoints.
    ''' </summary>
    Friend Sub CalcNeckLength(CfNeckPt As modStructures.Point2d, CbNeckPt As modStructures.Point2d)
        'REALIZED THAT I HAVE TO DIVIDE THE LENGTH AMONG THE ANGLES.

        'The Neck length is determined by the length of the arc formed
        'between the end of the neck shoulder point and the side
        'neck. Trig is not used to solve this problem.

        'first solve for the length of the neck at the front.
        dpP1.X = -1 / 4
        dpP1.Y = CfNeckPt.Y
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)
        'Second side
        dpP1.X = -(gdBodyWidth - 1 / 2)
        dpP1.Y = CbNeckPt.Y
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)

    End Sub
    ''' <summary>
    ''' This reads gdpBShldPt, so CalcNeckShoulderPoints must run first.
    ''' </summary>
    Friend Sub CalcBackUpperArmscyeInt()
        Dim gpdUChestStartPt, gdpUChestEndPt As modStructures.Point2d

        Dim BustWaistHeight As Double
        ' For example Cf 15 gives 10.
        BustWaistHeight = udtMeas.Cf / 3 * 2
        With gpdUChestStartPt
            .X = gdpBShldPt.X - 1 / 8
            .Y = gdpBShldPt.Y - 0.75
        End With
        With gdpUChestEndPt
            .X = gpdUChestStartPt.X - 1 / 4 + udtSetting.BChestWidth
            ' This is halfway between the shoulder height and BustWaistHeight. For example
            ' shoulder Y 16 and Cf 15 give 16 - 3 = 13, plus BChestLevel.
            .Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BustWaistHeight) / 2) + udtSetting.BChestLevel
        End With
        gdpBArmscyeInt.X = gdpUChestEndPt.X
        gdpBArmscyeInt.Y = gdpUChestEndPt.Y + udtSetting.BNeckDepth
    End Sub
End Module
