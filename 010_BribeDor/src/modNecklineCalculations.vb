''' <summary>
''' Works out the neckline, shoulder and upper armhole points of a bodice draft, with centre front
''' at x = 0 and centre back at x = -gdBodyWidth, from the measurements in udtMeas, the options in
''' udtSetting and the style codes. CalcNeckline fills the private fields, and
''' CalcNeckShoulderPoints reads them to set the shared neck and shoulder points, so it must run
''' afterwards. CalcNeckShoulderPoints also scales Neck and Bsw in place, so running it twice
''' without CalcNeckline compounds the reduction. GetCbNeckPoint style 6, CalcNeckLength and the
''' armscye routines then build on the shared points.
''' </summary>
Friend Module modNecklineCalculations

    ''' <summary>
    ''' Scratch points reused by CalcNeckLength and the armscye routines; each call overwrites them
    ''' before use.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d

    ''' <summary>
    ''' Status set by FindArcInt; zero selects the fallback placement in both armscye routines.
    ''' </summary>
    Private lReturnVal As Long = 0
    ''' <summary>
    ''' Intermediate values kept between CalcNeckline and CalcNeckShoulderPoints.
    ''' </summary>
    Private FShHt As Double
    Private Ff As Double
    Private FSw As Double
    Private FShRise As Double
    Private RiseA As Double
    Private RiseB As Double
    Private Fb As Double
    Private BShHt As Double
    Private Bsw As Double
    Private Neck As Double

    Friend Sub GetCfNeckPoint(ByRef CfNeckPt As modStructures.Point2d)

        ' Style 7 raises the centre front neck 0.5 above Cf, style 3 drops it by the collar width,
        ' and every other style drops it by the front neck depth.
        Select Case udtStyle.FNeckline
            Case 7
                CfNeckPt.x = 0
                CfNeckPt.y = udtMeas.Cf + 0.5
            Case 3
                CfNeckPt.x = 0
                CfNeckPt.y = udtMeas.Cf - udtSetting.CollarWidth
            Case Else
                CfNeckPt.x = 0
                CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth
        End Select

    End Sub

    Friend Sub GetCbNeckPoint(ByRef CbNeckPt As modStructures.Point2d)

        ' Style 6 reads gdpBNeckPt, so CalcNeckShoulderPoints must already have set it.
        Select Case udtStyle.BNeckline
            Case 6
                CbNeckPt.x = -gdBodyWidth
                CbNeckPt.y = gdpBNeckPt.y - 0.5
            Case Else
                CbNeckPt.x = -gdBodyWidth
                CbNeckPt.y = udtMeas.Cb - udtSetting.BNeckDepth

        End Select

    End Sub

    Friend Sub CalcNeckline()

        Try
            ' Half of front width minus the neck's diameter, less 0.625. For example, FWidth 16
            ' and NeckCir 15 give (16 - 4.7746) / 2 - 0.625 = 4.99.
            udtMeas.ShLth = Math.Round(((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2) - 0.625, 2)

            Ff = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint

            FSw = (udtMeas.FWidth / 2)
            ' Vertical leg of a right triangle whose hypotenuse is the slope and whose base is
            ' half the width. If the slope is shorter than the half width, Math.Sqrt returns NaN
            ' rather than throwing, and that NaN carries into the points.
            FShHt = (Math.Sqrt(gdFSlope ^ 2 - FSw ^ 2)) + udtSetting.ShoulderHeight + udtSetting.FShoulderPoint
            RiseA = Ff - FShHt
            RiseB = udtMeas.ShLth ^ 2 - (RiseA ^ 2)
            ' Uses shoulder length as a hypotenuse over the neck-to-shoulder drop RiseA, so the
            ' neck point sits FSw minus that horizontal reach from centre front.
            FShRise = FSw - (Math.Sqrt(RiseB))
            Fb = udtMeas.Cb + 1.0 + udtSetting.BNeckPoint
            Bsw = (udtMeas.BWidth / 2)

            BShHt = (Math.Sqrt((gdBSlope ^ 2) - ((udtMeas.BWidth / 2) ^ 2))) + udtSetting.ShoulderHeight + udtSetting.BShoulderPoint
            ' Neck circumference 15 gives ((16 / 2) - 1) / 2 = 3.5.
            Neck = (((udtMeas.NeckCir + 1.0) / 2) - 1.0) / 2

            ' Split necklines
            If udtSetting.FNeckSplit < 0 Then FSw = FSw + (udtSetting.FNeckSplit / 2)
            If udtSetting.FNeckSplit < 0 Then FShRise = FShRise + (udtSetting.FNeckSplit / 2)

            If udtSetting.BNeckSplit > 0 Then Bsw = Bsw + (udtSetting.BNeckSplit / 2)
            If udtSetting.BNeckSplit > 0 Then Neck = Neck + (udtSetting.BNeckSplit / 2)

            ' Taken together with the negative-split lines, any nonzero split adds half its value,
            ' and zero leaves the widths unchanged.
            If udtSetting.FNeckSplit > 0 Then FSw = FSw + (udtSetting.FNeckSplit / 2)
            If udtSetting.FNeckSplit > 0 Then FShRise = FShRise + (udtSetting.FNeckSplit / 2)

            If udtSetting.BNeckSplit < 0 Then Bsw = Bsw + (udtSetting.BNeckSplit / 2)
            If udtSetting.BNeckSplit < 0 Then Neck = Neck + (udtSetting.BNeckSplit / 2)


        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            modErrorCodes.GeneralError(strProcName, ex)
        End Try

    End Sub

    Friend Sub CalcNeckShoulderPoints()
        Dim dpF As New modStructures.Point2d
        Dim dpFS As New modStructures.Point2d

        Dim dpB As New modStructures.Point2d
        Dim dpBS As New modStructures.Point2d

        dpF.x = -FShRise
        dpF.y = Ff

        dpFS.x = -FSw
        dpFS.y = FShHt

        ' These fields are scaled in place.
        Neck = Neck * udtSetting.StretchReduction
        Bsw = Bsw * udtSetting.StretchReduction

        ' Back points are offset from centre back at -gdBodyWidth, and the neck is brought 0.25
        ' nearer to centre back.
        dpB.x = -(gdBodyWidth - (Neck - 0.25))
        dpB.y = Fb

        dpBS.x = -(gdBodyWidth - Bsw)
        dpBS.y = BShHt

        ' Locate neck and shoulder points 
        Select Case udtStyle.FNeckline
            Case 3
                ' Neckline codes not listed in any case leave gdpFNeckPt and gdpBNeckPt as they
                ' were before the call.
                modCalculations.Locate(dpF, dpFS, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpFNeckPt)
                modCalculations.Locate(dpB, dpBS, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpBNeckPt)
            Case 1, 2, 4, 5, 6, 9, 12, 14

                modCalculations.Locate(dpF, dpFS, udtSetting.NeckWidth, gdpFNeckPt)
                modCalculations.Locate(dpB, dpBS, udtSetting.NeckWidth, gdpBNeckPt)
            Case 7, 8
                ' For these styles the points are passed in reverse order, with half the shoulder
                ' length as the distance, and the back gets 0.25 more.
                modCalculations.Locate(dpFS, dpF, (udtMeas.ShLth / 2), gdpFNeckPt)
                modCalculations.Locate(dpBS, dpB, ((udtMeas.ShLth / 2) + 0.25), gdpBNeckPt)
            Case 10, 11, 13, 15
                modCalculations.Locate(dpF, dpFS, udtSetting.NeckWidth, gdpFNeckPt)
                modCalculations.Locate(dpB, dpBS, udtSetting.NeckWidth, gdpBNeckPt)
        End Select

        ' Recomputed from the raw width plus design ease, so the split adjustment to FSw does not
        ' reach the front shoulder point.
        FSw = (udtMeas.FWidth / 2) + gdDesignEase
        gdpFShldPt.x = -FSw
        gdpFShldPt.y = dpFS.y + (gdDesignEase / 2)

        gdpBShldPt.x = dpBS.x + gdDesignEase
        gdpBShldPt.y = dpBS.y + (gdDesignEase / 2)


        ' Only the front x values are scaled here; the back was already reduced through Neck and
        ' Bsw.
        gdpFNeckPt.x = gdpFNeckPt.x * udtSetting.StretchReduction
        gdpFShldPt.x = gdpFShldPt.x * udtSetting.StretchReduction

        ' For the listed styles the back neck and shoulder heights are copied from the front, and
        ' the last group also levels the front shoulder with the front neck.
        Select Case udtStyleText.UStyle

            Case "Casual Shirt", "Caftan", "Casual", "Oversized Shirt", "Oversized"
                gdpBNeckPt.y = gdpFNeckPt.y
            Case "Kimono", "Peasant"
                gdpBNeckPt.y = gdpFNeckPt.y
                gdpBShldPt.y = gdpFShldPt.y

            Case "Dolman", "Egyptian Sheath", "Roman Dalmatic", "Romanesque Tunic", "Byzantine Tunic", "12th Early Tunic", "12th Mid Bliaut", "12th Mid Shirt", "12th Late Tunic", "13th Early Tunic", "Cyclas 1", "Cyclas 2", "Cyclas 3", "Cyclas 4", "Surcote 1", "Surcote 2", "Surcote 3", "Surcote 4", "Pellison 1", "Pellison 2", "Kalasiris"
                gdpFShldPt.y = gdpFNeckPt.y
                gdpBNeckPt.y = gdpFNeckPt.y
                gdpBShldPt.y = gdpFShldPt.y

        End Select

    End Sub

    Friend Sub GetExtensions(ByRef FExtension As Double, ByRef BExtension As Double)

        Dim ZeroFive As Double

        ' A button width of 0.5 gives ZeroFive 0.25, so closure 1 yields 0.25 + 0.25 = 0.5 and
        ' closure 5 yields 0.5 * 7 - 0.5 = 3.
        If udtSetting.ButtonWidth < 0.75 Then ZeroFive = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then ZeroFive = 0.5
        If udtStyle.FNeckline = 2 Then ZeroFive = ZeroFive + 0.25
        'Front edge
        Select Case udtStyle.UClosure
            Case 1
                FExtension = (udtSetting.ButtonWidth / 2) + ZeroFive
                gdFHemlineExt = (udtSetting.ButtonWidth / 2) + ZeroFive

            Case 4
                FExtension = (udtSetting.ButtonWidth / 2) + ZeroFive
                gdFHemlineExt = (udtSetting.ButtonWidth / 2) + ZeroFive

            Case 2
                FExtension = ((udtMeas.ChestCir / 4) / 3) + ((udtSetting.ButtonWidth / 2) + ZeroFive)
                gdFHemlineExt = FExtension

            Case 3, 14
                FExtension = 0.0
                gdFHemlineExt = 0.0

            Case 10
                FExtension = (udtMeas.ChestCir / 4) / 3
                gdFHemlineExt = FExtension

            Case 5
                FExtension = ((udtSetting.ButtonWidth / 2) + ZeroFive) * 7 - (1 / 2)
                gdFHemlineExt = FExtension

            Case 12
                FExtension = ((udtMeas.ChestCir / 4) / 3)
                gdFHemlineExt = 0.0
                gdBHemlineExt = 0.0

            Case 16
                FExtension = udtSetting.CollarWidth
                gdFHemlineExt = 0

            Case Else
                FExtension = 0.0
                gdFHemlineExt = FExtension


        End Select
        'Back Hem
        Select Case udtStyle.BClosure
            Case 3
                BExtension = (udtSetting.ButtonWidth / 2) + ZeroFive
                gdBHemlineExt = (udtSetting.ButtonWidth / 2) + ZeroFive
            Case 4
                BExtension = (((udtMeas.BWidth / 2) * (3 / 4)))
                gdBHemlineExt = 0.0

            Case Else
                BExtension = 0.0
                gdBHemlineExt = 0.0

        End Select


    End Sub

    ''' <summary>
    ''' Each arc runs from the centre neck point through a point near centre (0.25 in front, 0.5 in
    ''' back) at the same height to the side neck point from CalcNeckShoulderPoints.
    ''' </summary>
    Friend Sub CalcNeckLength(ByVal CfNeckPt As modStructures.Point2d, ByVal CbNeckPt As modStructures.Point2d)
        'Neck length
        dpP1.x = -0.25
        dpP1.y = CfNeckPt.y
        gdFNeckLength = modCalculations.LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)

        dpP1.x = -(gdBodyWidth - 0.5)
        dpP1.y = CbNeckPt.y
        gdBNeckLength = modCalculations.LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)

    End Sub

    Friend Sub CalcBackUpperArmscyeInt(ByVal Cb As Double)
        ' Construct line to locate upper back intersection
        ' First move shoulder point out 1/2" to allow for distance in underarm
        ' This construction reflects a 5/14 scye depth based Nicholas Papworth's
        ' Anatomy of Fashion Design.  I find it to result in a scye with a
        ' better fit at the side seam, however requires more ease in the sleeve
        ' cap to set in.
        Dim dpP2 As New modStructures.Point2d
        Dim CrossInt As New modStructures.Point2d

        ' gdpBArmDepth must be set before this call. With shoulder y 20, arm depth y 12 and zero
        ' chest level and armdrop, dpP2 is 4 below and CrossInt 4 below the shoulder (y 16).
        dpP2.x = gdpBShldPt.x - 0.5 + udtSetting.BChestWidth
        dpP2.y = gdpBShldPt.y - 4 + udtSetting.BChestLevel - udtSetting.Armdrop

        CrossInt.x = dpP2.x - 0.01
        CrossInt.y = gdpBShldPt.y - ((gdpBShldPt.y - gdpBArmDepth.y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop

        ' Horizontal line at Cb from centre back out to x = 20.
        dpP0.x = -gdBodyWidth
        dpP0.y = Cb
        dpP1.x = 20
        dpP1.y = Cb

        Dim BarmCrossThruCircleInt As New modStructures.Point2d
        modFunctionCalls.FindArcInt(dpP0, dpP1, CrossInt, dpP2, gdpBShldPt, gdpBArmscyeInt, BarmCrossThruCircleInt, lReturnVal)


        ' Cb is passed ByVal, so its new value only serves to set the y here. A nonzero status
        ' replaces just x, leaving y as it stands after FindArcInt.
        If lReturnVal = 0 Then
            gdpBArmscyeInt.x = CrossInt.x
            Cb = CrossInt.y + 1.0
            gdpBArmscyeInt.y = Cb
        Else
            gdpBArmscyeInt.x = CrossInt.x
        End If

    End Sub

    Friend Sub CalcFrontUpperArmscyeInt(ByVal CfAtNeck As Double)
        ' Despite the name, this is the front half width plus ease, used only for the cross line's
        ' x.
        Dim gdBChestWidth As Double = (udtMeas.FWidth / 2) + gdDesignEase
        Dim FArmCrossLineX As Double = gdBChestWidth - 0.25 + udtSetting.FChestWidth
        Dim FArmCrossLineY As Double = udtMeas.Cf / 3 * 2

        Dim CrossInt As New modStructures.Point2d
        CrossInt.x = -FArmCrossLineX
        ' Midway between the shoulder height and two thirds of Cf, then shifted by chest level and
        ' armdrop.
        CrossInt.y = gdpFShldPt.y - ((gdpFShldPt.y - (udtMeas.Cf / 3 * 2)) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop

        Dim dpP2 As New modStructures.Point2d
        dpP2.x = gdpFShldPt.x + 0.125
        dpP2.y = gdpFShldPt.y - 0.75

        ' Horizontal line at CfAtNeck running from centre front toward x = -20.
        dpP0.x = 0
        dpP0.y = CfAtNeck
        dpP1.x = -20
        dpP1.y = CfAtNeck
        Dim FArmCrossThruCircleInt As New modStructures.Point2d

        ' find intersection on arc at top of arm
        modFunctionCalls.FindArcInt(dpP0, dpP1, CrossInt, dpP2, gdpFShldPt, gdpFArmscyeInt, FArmCrossThruCircleInt, lReturnVal)

        ' On a zero status, the point is set to the cross position raised 0.25; otherwise only x
        ' is replaced.
        If lReturnVal = 0 Then
            gdpFArmscyeInt.x = CrossInt.x
            CfAtNeck = CrossInt.y + 0.25
            gdpFArmscyeInt.y = CfAtNeck
        Else
            gdpFArmscyeInt.x = CrossInt.x
        End If

    End Sub
End Module
