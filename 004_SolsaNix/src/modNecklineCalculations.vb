''' <summary>
''' Builds the neckline and shoulder geometry of a bodice draft from the shared udtMeas, udtSetting
''' and udtStyle records, and stores the results in shared globals such as gdpFNeckPt, gdpBNeckPt,
''' gdpFShldPt and gdpBShldPt. CalcNeckline fills the module-level working values, and
''' CalcNeckShoulderPoints turns them into neck and shoulder points. GetCbNeckPoint then reads some
''' of those points for certain styles, so call order matters. Front points sit at X zero or below,
''' while back points are offset from -gdBodyWidth. GetExtensions and the two armscye routines add
''' closure extensions and armhole intersections from the same shared state.
''' </summary>
Module modNecklineCalculations

    ''' <summary>
    ''' Scratch points shared by CalcNeckLength and the armscye routines; each call overwrites them.
    ''' </summary>
    Private dpP0 As Point2d = Nothing
    Private dpP1 As Point2d = Nothing

    ''' <summary>
    ''' Working values set by CalcNeckline and read by CalcNeckShoulderPoints.
    ''' CalcNeckShoulderPoints rescales Neck and Bsw and replaces FSw in place, so CalcNeckline must
    ''' run again before any repeat call.
    ''' </summary>
    Private FShHt As Double = Nothing
    Private Ff As Double = Nothing
    Private FSw As Double = Nothing
    Private Fb As Double = Nothing
    Private BShHt As Double = Nothing
    Private Bsw As Double = Nothing
    Private Neck As Double = Nothing
    Private BustAdj As Double = Nothing

    ''' <summary>
    ''' Filled by GetFrontDartPoint inside GetCfNeckPoint; only FUDartPoint.Y is read, by the
    ''' Strapped clamp.
    ''' </summary>
    Private FUDartPoint As Point2d = Nothing
    Private FLDartPoint As Point2d = Nothing
    ''' <summary>
    ''' Status written by FindArcInt; the armscye routines fall back to their own point when it is
    ''' zero.
    ''' </summary>
    Private lReturnVal As Long = 0L

    ''' <summary>
    ''' The usual Y is Cf lowered by FNeckDepth and raised by twice the bust adjustment, with X
    ''' fixed at zero. For example, Cf 14, FNeckDepth 3 and BustAdj 0.25 give 14 - 3 + 0.5 = 11.5.
    ''' </summary>
    Friend Sub GetCfNeckPoint(ByRef CfNeckPt As Point2d)

        ' Both values are refreshed on every call before the Select, because the Strapped branch
        ' compares against FUDartPoint.Y.
        Call BustCupAdjustment(BustAdj)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Select Case udtStyle.FNeckline
            Case 36, 37, 38, 39, 40, 42, 45
                CfNeckPt.X = 0.0#
                CfNeckPt.Y = udtMeas.Cf - 0.5

            Case 33
                Select Case udtStyle.ULength

                    ' Style 33 ignores Cf and takes its height only from ULength.
                    Case 1
                        CfNeckPt.Y = 1.0#

                    Case 2, 4
                        CfNeckPt.Y = udtSetting.RaiseWaist + 2.0#
                    Case Else
                        CfNeckPt.Y = 0.0#
                End Select
                CfNeckPt.X = 0.0#

            Case 16, 31
                CfNeckPt.X = 0.0#
                CfNeckPt.Y = udtMeas.Cf + 1.0# + (BustAdj * 2.0)

            Case 14
                CfNeckPt.X = 0.0#
                CfNeckPt.Y = udtMeas.Cf - 1.0# + (BustAdj * 2.0)

            Case 6
                CfNeckPt.X = 0.0#
                CfNeckPt.Y = udtMeas.Cf + 0.5 + (BustAdj * 2.0)

            Case 15
                CfNeckPt.X = 0.0#
                CfNeckPt.Y = udtMeas.Cf - udtSetting.CollarWidth

            Case 10, 11, 12
                CfNeckPt.X = 0.0#
                ' The depth also drops by the button width plus one, which leaves room for the
                ' closure.
                CfNeckPt.Y = udtMeas.Cf - 0.5 - (udtSetting.ButtonWidth + 1.0#) - udtSetting.FNeckDepth

            Case 8
                Select Case udtStyleText.UStyle

                    Case "Strapped"
                        CfNeckPt.X = 0.0#
                        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2.0)
                        ' Keeps the neck at least one unit above the upper dart point. With
                        ' FUDartPoint.Y at 10, a computed 10.5 is raised to 11.
                        If CfNeckPt.Y < FUDartPoint.Y + 1.0# Then
                            CfNeckPt.Y = FUDartPoint.Y + 1.0#
                        End If
                    Case Else
                        CfNeckPt.X = 0.0#
                        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2.0)
                End Select
            Case Else
                CfNeckPt.X = 0.0#
                CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2.0)
        End Select

    End Sub

    ''' <summary>
    ''' Every branch sets X to -gdBodyWidth, and only Y varies. Cases 4, 13 and 16 read gdpBNeckPt,
    ''' gdpBShldPt and the back armscye data, so CalcNeckShoulderPoints must already have run.
    ''' </summary>
    Friend Sub GetCbNeckPoint(ByRef CbNeckPt As Point2d)

        Select Case udtStyle.BNeckline

            Case 17, _
                 18, _
                 19, _
                 20, _
                 21, _
                 22, _
                 23, _
                 24, _
                 25, _
                 27, _
                 30, _
                 31, _
                 32, _
                 33, _
                 34, _
                 40, _
                 41
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - 0.5

            Case 39
                CbNeckPt.X = -gdBodyWidth
                ' This leaves two thirds of Cb, so Cb 15 gives 10.
                CbNeckPt.Y = udtMeas.Cb - (udtMeas.Cb / 3.0#)

            Case 8
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - udtSetting.CollarWidth

            Case 13
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb + 0.5
                ' A neck that would rise above the back shoulder is pulled to one unit below it.
                If CbNeckPt.Y > gdpBShldPt.Y Then
                    CbNeckPt.Y = gdpBShldPt.Y - 1.0#
                End If

            Case 4
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = gdpBNeckPt.Y - 0.5

            Case 14, 15
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1.0#) - udtSetting.BNeckDepth

            Case 16
                ' The resulting Y comes from gdpBArmscyeInt, filled by CalcBackUpperArmscyeInt.
                Call CalcBackUpperArmscyeInt(CbNeckPt.Y)
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = gdpBArmscyeInt.Y

            Case 44
                Select Case udtStyle.ULength
                    Case 1
                        CbNeckPt.Y = 1.0#
                    Case 2, 4
                        CbNeckPt.Y = udtSetting.RaiseWaist + 2.0#
                    Case Else
                        CbNeckPt.Y = 0.0#
                End Select
                CbNeckPt.X = -gdBodyWidth

            Case Else
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        End Select

    End Sub

    Friend Sub CalcNeckline()

        ' Width left after subtracting the neck diameter, halved, less 0.625, rounded to two
        ' places. FWidth 14 and NeckCir 14 give (14 - 4.456) / 2 - 0.625 = 4.15.
        udtMeas.ShLth = Math.Round(((udtMeas.FWidth - udtMeas.NeckCir / 3.14159265358979) / 2.0#) - 0.625, 2)

        ' Ff and Fb both start from Cb plus one; they differ only by their neck-point settings.
        Fb = udtMeas.Cb + 1.0# + udtSetting.BNeckPoint
        Bsw = udtMeas.BWidth / 2.0#
        BShHt = udtMeas.Cb - 1.25 + udtSetting.ShoulderHeight + udtSetting.BShoulderPoint
        ' Half of the neck circumference plus two, less one, halved again; NeckCir 14 gives (8 -
        ' 1) / 2 = 3.5.
        Neck = ((udtMeas.NeckCir + 2.0#) / 2.0# - 1.0#) / 2.0#

        Ff = udtMeas.Cb + 1.0# + udtSetting.FNeckPoint
        FSw = udtMeas.FWidth / 2.0#
        FShHt = udtMeas.Cb - 1.25 + udtSetting.ShoulderHeight + udtSetting.FShoulderPoint

    End Sub

    ''' <summary>
    ''' The parameter BustAdj shadows the module field of the same name. Style-specific Locate calls
    ''' place gdpFNeckPt and gdpBNeckPt, and the shoulder points come from the working values plus
    ''' design ease. Stretch reduction and bust adjustment are applied afterwards, and Kimono and
    ''' Dolman levels are applied last.
    ''' </summary>
    Friend Sub CalcNeckShoulderPoints(ByVal BustAdj As Double)

        Dim OShldPt As Point2d
        Dim ShldPt As Point2d
        Dim Angle As Double
        Dim Distance As Double
        Dim BNkPt As Point2d
        Dim BShldPt As Point2d
        Dim FNkPt As Point2d
        Dim FShldPt As Point2d

        OShldPt.X = -(udtMeas.BustPoint / 2.0#)
        OShldPt.Y = Ff - udtMeas.BustDepth

        BNkPt.X = -Neck
        BNkPt.Y = Ff
        FShldPt.X = -FSw
        FShldPt.Y = FShHt

        ' Scales the module fields in place, so a second call without CalcNeckline reduces them
        ' again.
        Neck = Neck * udtSetting.StretchReduction
        Bsw = Bsw * udtSetting.StretchReduction
        FNkPt.X = -(gdBodyWidth - Neck)
        FNkPt.Y = Fb
        ' Back points are measured in from -gdBodyWidth. For example, gdBodyWidth 20 with Bsw 8
        ' and reduction 0.9 gives X = -(20 - 7.2) = -12.8.
        BShldPt.X = -(gdBodyWidth - Bsw)
        BShldPt.Y = BShHt

        Select Case udtStyle.FNeckline

            Case 15
                ' The collar width is added to NeckWidth as the distance passed to Locate.
                Call Locate(BNkPt, FShldPt, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpFNeckPt)
                Call Locate(FNkPt, BShldPt, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpBNeckPt)

            Case 1, _
                 2, _
                 3, _
                 4, _
                 5, _
                 8, _
                 9, _
                 10, _
                 11, _
                 12, _
                 18, _
                 19, _
                 25, _
                 27, _
                 28, _
                 31, _
                 32, _
                 46

                Call Locate(BNkPt, FShldPt, udtSetting.NeckWidth, gdpFNeckPt)
                Call Locate(FNkPt, BShldPt, udtSetting.NeckWidth, gdpBNeckPt)

            Case 16, 21
                ' The Locate results overwrite the start points themselves, which the
                ' shoulder-length and angle steps below then use.
                Call Locate(BNkPt, FShldPt, udtSetting.NeckWidth, BNkPt)
                Call Locate(FNkPt, BShldPt, udtSetting.NeckWidth, FNkPt)

                ' Overwrites the ShLth that CalcNeckline set, and half of it then places both neck
                ' points.
                udtMeas.ShLth = LINELENGTH(FShldPt, BNkPt)

                Angle = INCHtoRAD(OShldPt, BNkPt, 1.0# / 2.0#)
                Distance = LINELENGTH(OShldPt, BNkPt)
                Call LinePt(OShldPt, BNkPt, Distance, Angle, ShldPt)
                Call Locate(FShldPt, ShldPt, udtMeas.ShLth / 2.0#, gdpFNeckPt)

                Distance = LINELENGTH(BShldPt, FNkPt)
                Call LinePt(BShldPt, FNkPt, Distance, -Angle, ShldPt)
                Call Locate(BShldPt, ShldPt, udtMeas.ShLth / 2.0#, gdpBNeckPt)

            Case 22
                Call Locate(FShldPt, BNkPt, udtMeas.ShLth / 2.0#, gdpFNeckPt)
                Call Locate(BShldPt, FNkPt, udtMeas.ShLth / 2.0#, gdpBNeckPt)


            Case 6, 7, 13
                ' Fixed distances replace the settings here: 2.25 on the front and 2.5 on the
                ' back.
                Call Locate(FShldPt, BNkPt, 9.0# / 4.0#, gdpFNeckPt)
                Call Locate(BShldPt, FNkPt, 5.0# / 2.0#, gdpBNeckPt)


            Case 17, 20, 24, 100
                Call Locate(BNkPt, FShldPt, udtSetting.NeckWidth, gdpFNeckPt)
                Call Locate(FNkPt, BShldPt, udtSetting.NeckWidth, gdpBNeckPt)

            Case Else
                Call Locate(BNkPt, FShldPt, udtSetting.NeckWidth, gdpFNeckPt)
                Call Locate(FNkPt, BShldPt, udtSetting.NeckWidth, gdpBNeckPt)
        End Select

        ' FSw now includes design ease; X takes the full ease, while Y gets half of it.
        FSw = udtMeas.FWidth / 2.0# + gdDesignEase

        gdpFShldPt.X = -FSw
        gdpFShldPt.Y = FShHt + gdDesignEase / 2.0#
        gdpBShldPt.X = BShldPt.X + gdDesignEase
        gdpBShldPt.Y = BShldPt.Y + gdDesignEase / 2.0#

        ' Only the front X values are scaled here; back X was already derived from the scaled Bsw.
        gdpFNeckPt.X = gdpFNeckPt.X * udtSetting.StretchReduction
        gdpFNeckPt.Y = gdpFNeckPt.Y + (BustAdj * 2.0#)

        gdpFShldPt.X = gdpFShldPt.X * udtSetting.StretchReduction
        gdpFShldPt.Y = gdpFShldPt.Y + (BustAdj * 2.0#)

        ' Back points receive the bust lift only when the style has no front darts, so with darts
        ' the front rises alone.
        If (udtStyle.FDarts = 0) Then
            gdpBNeckPt.Y = gdpBNeckPt.Y + (BustAdj * 2.0#)
        End If
        If (udtStyle.FDarts = 0) Then
            gdpBShldPt.Y = gdpBShldPt.Y + (BustAdj * 2.0#)
        End If

        ' Kimono levels the back with the front. Dolman also sets the front shoulder to the front
        ' neck height.
        Select Case udtStyleText.UStyle
            Case "Kimono"
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y

            Case "Dolman"
                gdpFShldPt.Y = gdpFNeckPt.Y
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
        End Select

    End Sub

    ''' <summary>
    ''' Returns the front and back closure extensions and, outside garment type 10, also sets the
    ''' shared hemline extensions.
    ''' </summary>
    Friend Sub GetExtensions(ByRef FExtension As Double, ByRef BExtension As Double)

        Dim dButtonAllowance As Double = Nothing

        ' A button width under 0.75 adds a quarter, otherwise a half. ButtonWidth 1 gives
        ' FExtension 0.5 + 0.5 = 1.0.
        If udtSetting.ButtonWidth < 3.0# / 4.0# Then
            dButtonAllowance = 1.0# / 4.0#
        End If
        If udtSetting.ButtonWidth >= 3.0# / 4.0# Then
            dButtonAllowance = 1.0# / 2.0#
        End If
        Select Case giGarmentType

            Case 10

                ' Only BraClosure 1 and 2 assign; any other value leaves both ByRef outputs and
                ' the hemline globals unchanged.
                Select Case udtStyle.BraClosure

                    Case 1
                        BExtension = 1.0#
                        FExtension = 0.0#

                    Case 2
                        FExtension = 1.0#
                        BExtension = 0.0#

                End Select

            Case Else
                Select Case udtStyle.UClosure

                    Case 1, 21
                        FExtension = udtSetting.ButtonWidth / 2.0# + dButtonAllowance
                        BExtension = 0.0#
                        gdFHemlineExt = udtSetting.ButtonWidth / 2.0# + dButtonAllowance
                        gdBHemlineExt = 0.0#

                    Case 13
                        FExtension = udtMeas.BustPoint + 1.0#
                        BExtension = 0.0#
                        gdFHemlineExt = udtMeas.BustPoint - 1.0# / 4.0#
                        gdBHemlineExt = 0.0#

                    Case 2, 6, 7
                        FExtension = 0.0#
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#

                    Case Else
                        FExtension = 0.0#
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Each arc runs from the neck point through a helper point at the same height to the matching
    ''' shoulder-side neck point. The helper is a quarter in from X zero on the front and half in
    ''' from -gdBodyWidth on the back.
    ''' </summary>
    Friend Sub CalcNeckLength(ByVal CfNeckPt As Point2d, ByVal CbNeckPt As Point2d)

        dpP1.X = -1.0# / 4.0#
        dpP1.Y = CfNeckPt.Y
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)

        dpP1.X = -(gdBodyWidth - 1.0# / 2.0#)
        dpP1.Y = CbNeckPt.Y
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)

    End Sub

    ''' <summary>
    ''' The local FUDartPoint shadows the module field. A horizontal line at height Cb, from
    ''' -gdBodyWidth to X 20, is passed with three armhole points to FindArcInt, which writes
    ''' gdpBArmscyeInt.
    ''' </summary>
    Friend Sub CalcBackUpperArmscyeInt(ByVal Cb As Double)

        Dim FArmDrop As Point2d = Nothing
        Dim dpPtx As Point2d = Nothing
        Dim FUDartPoint As Point2d = Nothing

        FArmDrop.X = gdpBShldPt.X - 0.5# + udtSetting.BChestWidth
        FArmDrop.Y = gdpBShldPt.Y - 4.0# + udtSetting.BChestLevel - udtSetting.Armdrop

        FUDartPoint.X = FArmDrop.X - 0.01#
        ' The height is halfway between the back shoulder and gdpBArmDepth, then shifted by
        ' BChestLevel minus Armdrop.
        FUDartPoint.Y = gdpBShldPt.Y - (gdpBShldPt.Y - gdpBArmDepth.Y) / 2.0# + udtSetting.BChestLevel - udtSetting.Armdrop

        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = 20.0#
        dpP1.Y = Cb

        Call FindArcInt(dpP0, dpP1, FUDartPoint, FArmDrop, gdpBShldPt, gdpBArmscyeInt, dpPtx, lReturnVal)

        ' On a zero status the intersection becomes the local point one unit higher. Otherwise
        ' only X is replaced, and the Y from FindArcInt is kept.
        If lReturnVal = 0 Then
            gdpBArmscyeInt.X = FUDartPoint.X
            Cb = FUDartPoint.Y + 1.0#

            gdpBArmscyeInt.Y = Cb

        Else
            gdpBArmscyeInt.X = FUDartPoint.X
        End If

    End Sub

    ''' <summary>
    ''' This mirrors the back routine, with a line from X 0 to -20 at CfAtNeck, and its result goes
    ''' to gdpFArmscyeInt.
    ''' </summary>
    Friend Sub CalcFrontUpperArmscyeInt(ByVal CfAtNeck As Double)

        Dim FArmDrop As Point2d = Nothing
        Dim FUDartPoint As Point2d = Nothing
        Dim JunkPt As Point2d = Nothing
        Dim BustAdj As Double = Nothing
        Dim FrontSw As Double

        Call BustCupAdjustment(BustAdj)
        FrontSw = (udtMeas.FWidth / 2.0#) + gdDesignEase
        FArmDrop.X = -((FrontSw - 1.0# / 4.0#) + udtSetting.FChestWidth)
        ' Midway between the shoulder height and two thirds of Cf, then shifted. Shoulder Y 16 and
        ' Cf 15 give 16 - (16 - 10) / 2 = 13 before the shift.
        FArmDrop.Y = gdpFShldPt.Y - (gdpFShldPt.Y - (udtMeas.Cf / 3.0#) * 2.0#) / 2.0# + udtSetting.FChestLevel - udtSetting.Armdrop

        FUDartPoint.X = gdpFShldPt.X + 1.0# / 8.0#
        FUDartPoint.Y = gdpFShldPt.Y - 3.0# / 4.0#

        dpP0.X = 0.0#
        dpP0.Y = CfAtNeck
        dpP1.X = -20.0#
        dpP1.Y = CfAtNeck

        Call FindArcInt(dpP0, dpP1, FArmDrop, FUDartPoint, gdpFShldPt, gdpFArmscyeInt, JunkPt, lReturnVal)

        ' On a zero status the point falls back to FArmDrop, a quarter higher.
        If lReturnVal = 0 Then
            gdpFArmscyeInt.X = FArmDrop.X
            CfAtNeck = FArmDrop.Y + 1.0# / 4.0#
            gdpFArmscyeInt.Y = CfAtNeck

        Else
            gdpFArmscyeInt.X = FArmDrop.X
        End If

    End Sub

End Module
