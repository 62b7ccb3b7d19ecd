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
                If CbNeckPt.Y - udtSetting.BNeckDepth < Chestline Then CbNeckPt.Y = Chestline + 1.0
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
    Friend Sub CalcNeckShoulderPoints()
        Dim dpLinePt As modStructures.Point2d
        Dim dpMid As modStructures.Point2d
        Dim dpFShldEndPt As modStructures.Point2d, dpBShldEndPt As modStructures.Point2d
        Dim dpFShldPoint As modStructures.Point2d, dpBShldPoint As modStructures.Point2d 'front shoulder point

        Dim radAngle As Double
        Dim dShLen As Double
        Dim dNeckWidth As Double
        Dim dNeckDepth As Double

        'Front armscye points
        dpMid.X = -udtMeas.BustPoint
        dpMid.Y = Ff - udtMeas.BustDepth

        dpFShldPoint.X = -FShRise
        dpFShldPoint.Y = Ff  'Front Shoulder slope points
        dpFShldEndPt.X = -FSw
        dpFShldEndPt.Y = FShHt

        ' Neck and Bsw are scaled in place, so a second call without CalcNeckline first applies
        ' StretchReduction again.
        Neck = Neck * udtSetting.StretchReduction
        Bsw = Bsw * udtSetting.StretchReduction

        dpBShldPoint.X = -(gdBodyWidth - Neck)
        dpBShldPoint.Y = Fb
        'back shoulder point
        dpBShldEndPt.X = -(gdBodyWidth - Bsw)
        dpBShldEndPt.Y = BShHt

        Select Case udtStyle.FNeckline
            Case 1, 2, 3, 5, 6, 9, 10, 13, 16, 18, 22, 24, 26, 27, 28, 32, 33 'square,v-neck,bateu,set-in,rev-bate
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, gdpFNeckPt)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth, gdpBNeckPt)
                dNeckWidth = gdpFNeckPt.X
                dNeckDepth = gdpFNeckPt.Y
            Case 21    'shawl
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpFNeckPt)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpBNeckPt)
            Case 8   'deep v
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, gdpFNeckPt)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth + 1 / 2, gdpBNeckPt)
            Case 7, 15  'square & scallop
                ' Locate writes back into the shoulder points themselves, so the lines below work
                ' from the moved points, not the originals.
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, dpFShldPoint)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth, dpBShldPoint)

                ' ShLth is replaced again by the measured front shoulder line, and the later
                ' half-length placements use this value.
                udtMeas.ShLth = LINELENGTH(dpFShldEndPt, dpFShldPoint)
                radAngle = INCHtoRAD(dpMid, dpFShldPoint, 1 / 2)
                dShLen = LINELENGTH(dpMid, dpFShldPoint)
                LinePt(dpMid, dpFShldPoint, dShLen, radAngle, dpLinePt)
                Locate(dpFShldEndPt, dpLinePt, udtMeas.ShLth / 2, gdpFNeckPt)

                dShLen = LINELENGTH(dpBShldEndPt, dpBShldPoint)
                ' The front angle is reused negated, so the back neck point is placed as a mirror
                ' of the front.
                LinePt(dpBShldEndPt, dpBShldPoint, dShLen, -radAngle, dpLinePt)
                Locate(dpBShldEndPt, dpLinePt, udtMeas.ShLth / 2, gdpBNeckPt)
            Case 20 'boat
                ' Here the measuring starts from the shoulder end point and covers half the
                ' shoulder length, not NeckWidth from the neck side.
                Locate(dpFShldEndPt, dpFShldPoint, udtMeas.ShLth / 2, gdpFNeckPt)
                Locate(dpBShldEndPt, dpBShldPoint, udtMeas.ShLth / 2, gdpBNeckPt)
            Case 4, 17, 19  'halter, turtle, cowl
                Locate(dpFShldEndPt, dpFShldPoint, udtMeas.ShLth / 2, gdpFNeckPt)
                Locate(dpBShldEndPt, dpBShldPoint, udtMeas.ShLth / 2 + 1 / 4, gdpBNeckPt)
            Case 11, 12, 14, 34, 35
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, gdpFNeckPt)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth, gdpBNeckPt)
            Case Else 'square,slight-v,straight,wedge,rev-straight,enter-v,defen,ellip,ellip*
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, gdpFNeckPt)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth, gdpBNeckPt)
        End Select
        ' This runs after the front neckline choice, so back necklines 4, 8 and 9 replace both
        ' neck points set above.
        Select Case udtStyle.BNeckline
            Case 4
                Locate(dpFShldEndPt, dpFShldPoint, 2, gdpFNeckPt)
                Locate(dpBShldEndPt, dpBShldPoint, 2, gdpBNeckPt)
            Case 8, 9
                Locate(dpFShldEndPt, dpFShldPoint, udtMeas.ShLth / 2, gdpFNeckPt)
                Locate(dpBShldEndPt, dpBShldPoint, udtMeas.ShLth / 2, gdpBNeckPt)
        End Select

        gdpFNeckPt.Y = gdpFNeckPt.Y

        ' FSw is overwritten here with the eased width, so calling this again without CalcNeckline
        ' first starts from the eased value.
        FSw = udtMeas.FWidth / 2 + gdDesignEase
        gdpFShldPt.X = -FSw
        gdpFShldPt.Y = dpFShldEndPt.Y

        'Back Shoulder neckline end points
        gdpBShldPt.X = dpBShldEndPt.X + gdDesignEase
        ' The back shoulder gets the full ease across but only half of it in height.
        gdpBShldPt.Y = dpBShldEndPt.Y + ((gdDesignEase) / 2)

        ' Only the front X values are reduced here; the back was already reduced through Neck and
        ' Bsw above.
        gdpFNeckPt.X = gdpFNeckPt.X * udtSetting.StretchReduction
        gdpFShldPt.X = gdpFShldPt.X * udtSetting.StretchReduction

        ' These style overrides must come after the ease adjustments, because they overwrite the Y
        ' values set there.
        Select Case udtStyleText.UStyle
            Case "Casual Shirt", "Caftan"
                gdpBNeckPt.Y = gdpFNeckPt.Y
            Case "Coveralls"
                gdpFShldPt.Y = gdpFNeckPt.Y
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
            Case "Kimono", "Peasant"
                Select Case giGarmentType
                    Case 13, 14 'sleeper, swing, and raglan
                        gdpFShldPt.Y = gdpFNeckPt.Y
                        gdpBNeckPt.Y = gdpFNeckPt.Y
                        gdpBShldPt.Y = gdpFShldPt.Y
                    Case Else  'for t-shirts only
                        gdpBNeckPt.Y = gdpFNeckPt.Y
                        gdpBShldPt.Y = gdpFShldPt.Y

                End Select
            Case "Dolman" 'or t-shirts
                gdpFShldPt.Y = gdpFNeckPt.Y
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
        End Select
    End Sub
    Friend Sub GetExtensions(
           ByRef FExtension As Double,
           ByRef BExtension As Double)

        'This sub calculates the amounts to extend the garments for closures that
        'need to extend the garment. This is the front of the waistline and the
        'openings to the sides.
        'buttons
        'CF Waistline type measurment of the front and back
        'Split to Center lines of front and back

        'There are 3 sections here
        '1. determines the extensions for the center front closures
        '2. determines extension of the waistline for side type fasteners
        '3. determines the extensions for the center back closures

        Dim ExtFactor As Double


        'select the correct extension factor
        If udtSetting.ButtonWidth < 3 / 4 Then ExtFactor = 1 / 4

        ' The factor is 1/4 below a 3/4 button and 1/2 from 3/4 up. For example a 1 button gives
        ' an extension of 0.5 + 0.5 = 1.
        If udtSetting.ButtonWidth >= 3 / 4 Then ExtFactor = 1 / 2

        Select Case giGarmentType
            Case 8
                'Section 1
                Select Case udtStyle.LClosure
                    Case 1
                        FExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdBHemlineExt = 0
                    Case 13
                        FExtension = udtSetting.FTorsoDartPosition
                        gdFHemlineExt = udtSetting.FTorsoDartPosition
                        gdBHemlineExt = 0
                    Case 2
                        FExtension = udtSetting.FTorsoDartPosition + (udtSetting.ButtonWidth / 2 + ExtFactor)
                        gdFHemlineExt = udtSetting.FTorsoDartPosition + (udtSetting.ButtonWidth / 2 + ExtFactor)
                        gdBHemlineExt = 0
                    Case 3
                        FExtension = 0 ' this measurement is the closure extension.
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                    Case 7
                        'Section 2
                        FExtension = (udtSetting.ButtonWidth / 2 + ExtFactor) * 7 - 0.5  ' does not need dart
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdBHemlineExt = 0
                    Case Else
                        FExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                End Select
            Case 13, 14
                Select Case udtStyle.UClosure
                    Case 1
                        'Section 1
                        FExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case 3
                        FExtension = 0 ' this measurement is the closure extension.
                        gdFHemlineExt = 0
                    Case 6
                        BExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdBHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case Else
                        FExtension = 0
                        gdFHemlineExt = 0
                End Select
                ' Garment types 13 and 14 leave here and skip Section 3, so BExtension and
                ' gdBHemlineExt keep their incoming values unless UClosure is 6. FExtension is
                ' also left unchanged when UClosure is 6.
                Exit Sub
            Case Else
                Select Case udtStyle.UClosure
                    Case 1 'button
                        'Section 1
                        FExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case 13 'dart
                        FExtension = udtSetting.FTorsoDartPosition
                        gdFHemlineExt = udtSetting.FTorsoDartPosition
                    Case 2 'semi dart off the center
                        FExtension = udtSetting.FTorsoDartPosition + (udtSetting.ButtonWidth / 2 + ExtFactor)
                        gdFHemlineExt = udtSetting.FTorsoDartPosition + (udtSetting.ButtonWidth / 2 + ExtFactor)
                    Case 3 'backfacing
                        FExtension = 0 ' this measurement is the closure extension.
                        gdFHemlineExt = 0
                    Case 7 'invis zipper
                        'Section 2
                        FExtension = 7 * (udtSetting.ButtonWidth / 2 + ExtFactor) - 1.0 / 4 ' does not need dart
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case 8  ' side zipper
                        FExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case 14
                        FExtension = udtSetting.CollarWidth
                        gdFHemlineExt = 0
                    Case 12 'semi dart closest to side
                        FExtension = udtSetting.FTorsoDartPosition
                        gdFHemlineExt = 0
                    Case 11
                        FExtension = udtSetting.FTorsoDartPosition
                        gdFHemlineExt = 0
                    Case Else
                        FExtension = 0
                        gdFHemlineExt = 0
                End Select
        End Select

        'Section 3
        'Only button and backfacing need to be extended 1/4 in.
        Select Case udtStyle.BClosure
            Case 3 'button
                BExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                gdBHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
            Case 4 'backfacing
                ' For example BWidth 16 gives 16 / 2 * 3 / 4 = 6.
                BExtension = udtMeas.BWidth / 2 * 3 / 4
                gdBHemlineExt = 0
            Case Else
                BExtension = 0
                gdBHemlineExt = 0
        End Select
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
    Friend Sub CalcFrontUpperArmscyeInt(CfAtNeck As Double)
        'I just need to get the end point on the line and the point on the front shoulder slope
        Dim gdpUChestStartPt, gdpUChestEndPt As modStructures.Point2d
        Dim BustWaistHeight As Double
        BustWaistHeight = udtMeas.Cf / 3 * 2
        With gdpUChestEndPt
            ' This mirrors the back: 1/8 in from the shoulder, then 1/4 and the chest width toward
            ' centre front.
            .X = gdpFShldPt.X + 1 / 8
            .Y = gdpFShldPt.Y - 0.75
        End With
        With gdpUChestStartPt
            .X = gdpUChestEndPt.X + 1 / 4 - udtSetting.FChestWidth
            .Y = gdpFShldPt.Y - ((gdpFShldPt.Y - BustWaistHeight) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop
        End With
        ' Only X of the start point goes into the result; Y is the CfAtNeck passed in.
        gdpFArmscyeInt.X = gdpUChestStartPt.X
        gdpFArmscyeInt.Y = CfAtNeck
    End Sub
End Module
