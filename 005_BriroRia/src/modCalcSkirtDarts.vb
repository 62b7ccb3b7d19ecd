''' <summary>
''' Lays out the waist darts for skirt and dress patterns. TrueFrontBackWaistlines compares the
''' waist length a pattern actually gives with the target front and back waists, and it spreads any
''' difference evenly over the darts by changing the intake through ByRef. The front routine and the
''' back routine first load dimensions into module-level fields, from GetDressSkirtDimensions when
''' giGarmentType is a dress and from GetSkirtDimensions otherwise. The front routine places and
''' draws three darts and stores the finished waist length in gdFWaistLength. The back routine only
''' computes its dart points and returns them through ByRef. Both routines reuse shared scratch
''' fields (dpP0, dpP1, MidDart2, MidDart3, LegLength), so their values do not last from one call to
''' the next.
''' </summary>
Module modCalcSkirtDarts
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double
    Private WaistLen1 As Double
    Private WaistLen2 As Double
    Private FSideWaist As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private FCwd As Double
    Private BCwd As Double

    Private Sideseam As Double

    Private CFront, CBack As Double
    Private LeftTop, LeftBot As Point2d
    Private BDart, FDart As Double
    Private dpP0, dpP1 As Point2d
    Private RDartLen, LDartLen As Double

    Private RDart1 As Point2d
    Private LDart1 As Point2d
    Private DartPt1 As Point2d

    Private RDart2 As Point2d
    Private LDart2 As Point2d
    Private DartPt2 As Point2d

    Private RDart3 As Point2d
    Private LDart3 As Point2d
    Private DartPt3 As Point2d

    Private MidDart1 As Point2d
    Private MidDart2 As Point2d
    Private MidDart3 As Point2d
    Private Waist1 As Double
    Private Waist2 As Double
    Private FWaistLen As Double
    Private BWaistLen As Double
    Private CenterWaist As Point2d
    Private LegLength As Double

    Friend Sub TrueFrontBackWaistlines(ByRef FWaist As Double, ByRef BWaist As Double, ByRef CfWaistPt As Point2d, _
    ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, _
    ByRef FDart As Double, ByRef BDart As Double, ByRef FCwd As Double, ByRef BCwd As Double)

        ' The parameters hide the module fields of the same names, so the dart changes go back to
        ' the caller and not to this module's state.
        Dim FChk, BChk As Double 'to check if the waist is too big or too small

        ' dpP0 and dpP1 both lie on the centre-front waist height, 0.25 apart, and with FSideWaist
        ' they define the arc whose length is the waist between the first dart and the side.
        dpP0.X = -FCwd
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -(FCwd + 0.25)
        dpP1.Y = CfWaistPt.Y
        FChk = LENGTHOFARC(dpP0, dpP1, FSideWaist)
        ' Adding FCwd and subtracting the intake of every dart gives the waist the pattern
        ' actually produces. Three or two darts are handled as such, and any other count is
        ' treated as one dart.
        If udtStyle.NumFWaistDarts = 3 Then
            FChk = FChk + FCwd - (FDart * 3)
        ElseIf udtStyle.NumFWaistDarts = 2 Then
            FChk = FChk + FCwd - (FDart * 2)
        Else
            FChk = FChk + FCwd - FDart
        End If
        FChk = Math.Round(FChk, 3)
        ' Each dart grows by an equal share of the excess so the finished waist equals FWaist. For
        ' example, FChk 7.5 and FWaist 7 with two darts adds 0.25 to each dart.
        If udtStyle.NumFWaistDarts = 3 Then
            FDart = FDart + ((FChk - FWaist) / 3)
        ElseIf udtStyle.NumFWaistDarts = 2 Then
            FDart = FDart + ((FChk - FWaist) / 2)
        Else
            FDart = FDart + (FChk - FWaist)
        End If

        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y
        dpP1.X = CbWaistPt.X + (BCwd + 0.25)
        dpP1.Y = CbWaistPt.Y
        BChk = LENGTHOFARC(dpP0, dpP1, BSideWaist)
        ' On the back, counts 1 and 2 are handled as such, and every other count, including zero,
        ' is treated as three darts.
        If udtStyle.NumBWaistDarts = 1 Then
            BChk = BChk + BCwd - BDart
        ElseIf udtStyle.NumBWaistDarts = 2 Then
            BChk = BChk + BCwd - (BDart * 2)
        Else
            BChk = BChk + BCwd - (BDart * 3)
        End If

        BChk = Math.Round(BChk, 3)
        If udtStyle.NumBWaistDarts = 1 Then
            BDart = BDart + (BChk - BWaist)
        ElseIf udtStyle.NumBWaistDarts = 2 Then
            BDart = BDart + ((BChk - BWaist) / 2)
        Else
            BDart = BDart + ((BChk - BWaist) / 3)
        End If
    End Sub

    Friend Sub DrawFourFrontSkirtDarts()

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select


        ' Dart 1 starts FCwd from centre front and is FDart wide. Its point sits below the dart's
        ' middle, LFDartLength down from the waist.
        DartPt1.X = -(FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        ' MidDart2 and MidDart3 are placed at one third and two thirds of the way from dart 1's
        ' middle to the side waist. For example, a 6-unit span puts them 2 and 4 units along.
        LegLength = LINELENGTH(MidDart1, FSideWaist)
        Locate(MidDart1, FSideWaist, LegLength / 3, MidDart2)

        ' Dart 2 is centred on MidDart2, with legs FDart/2 on each side; the negative distance
        ' places LDart2 on the side away from LDart1.
        Locate(MidDart2, LDart1, FDart / 2, RDart2)
        Locate(MidDart2, LDart1, -(FDart / 2), LDart2)

        ' Locate gives only a direction here; LinePt then overwrites DartPt2, turned by gdRAngle
        ' from that line, so the point sits off the waist instead of along it. Dart 2 is 0.25
        ' shorter than dart 1, and dart 3 is 0.5 shorter.
        Locate(MidDart2, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)

        Locate(MidDart2, FSideWaist, LegLength / 3, MidDart3)

        Locate(MidDart3, LDart2, FDart / 2, RDart3)
        Locate(MidDart3, LDart2, -(FDart / 2), LDart3)
        Locate(MidDart3, LDart2, udtSetting.LFDartLength - 0.5, DartPt3)
        LinePt(MidDart3, DartPt3, udtSetting.LFDartLength - 0.5, -gdRAngle, DartPt3)

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        AddLineBP(dpP0, dpP1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        ' Waist1 and Waist2 record the waist spans between darts, leaving the dart intake out of
        ' the waist total below.
        Waist1 = LINELENGTH(LDart1, RDart2)
        DrawDartLeg(RDart2, DartPt2)
        DrawDartLeg(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        Waist2 = LINELENGTH(LDart2, RDart3)
        DrawDartLeg(RDart3, DartPt3)
        DrawDartLeg(LDart3, DartPt3)
        AddLineBP(LDart3, FSideWaist)


        gdFWaistLength = FCwd + Waist1 + Waist2 + LINELENGTH(LDart3, FSideWaist)
        ' The two conditions are complementary, so either a faced waist is drawn or each dart is
        ' trued, never both.
        If udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            ' LeftBot lies WaistbandWidth down the side-seam arc from the side waist, which sets
            ' the depth of the facing.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        End If
        If udtStyle.LWaist <> eWaistType.DressCenterBackDartFacedWaist Then
            TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
            TrueSecondFrontDart(RDart3, LDart3, MidDart3, DartPt3)
        End If
    End Sub

    Friend Sub CalcThreeBackSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
    ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d, ByRef RDart3 As Point2d, _
    ByRef LDart3 As Point2d, ByRef DartPt3 As Point2d)

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        ' CenterWaist matches RDart1, the inner edge of dart 1. A third of its distance to the
        ' side waist sets where darts 2 and 3 are centred, one third in from each end.
        CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
        Locate(MidDart3, BSideWaist, BDart / 2, RDart3)
        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        ' Dart points are measured down from the side waist height. Dart 2 is 1 unit shorter than
        ' dart 1, and dart 3 is 1.5 units shorter.
        DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y
        DartPt2.X = MidDart2.X
        DartPt2.Y = BSideWaist.Y - (udtSetting.LBDartLength - 1)
        DartPt3.X = MidDart3.X
        DartPt3.Y = BSideWaist.Y - (udtSetting.LBDartLength - 1.5)

        ' RDart2 is moved along its own leg by the difference between the two leg lengths, so both
        ' legs of dart 2 end up equal. For example, legs of 5.0 and 5.2 push RDart2 0.2 away from
        ' the point. A negative difference pulls it toward the point.
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)
    End Sub


End Module
