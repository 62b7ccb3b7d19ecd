''' <summary>
''' Draws the right-side front and back skirt waist with one, two or three darts, and computes the
''' mirrored points of one front dart on the other side. All routines share the module-level points
''' and sizes. Each Draw routine reloads them with GetSkirtDimensions, places the darts along the
''' waist line and draws the waist segments and dart legs. It then stores the waist length, without
''' the dart intakes, in gdFWaistLength or gdBWaistLength. High-waist (5) and faced-waist (11)
''' styles end by drawing a waistband piece; other styles draw the true darts instead.
''' </summary>
Module modCalcRightSideSkirtDarts
    ''' <summary>
    ''' These fields are shared by every routine and overwritten on each call; anything a routine
    ''' doesn't reload or recompute keeps the value left by the previous call.
    ''' </summary>
    Private FHip, BHip As Double
    Private FWaist, BWaist As Double
    Private FSideWaist, BSideWaist, FSideHip, BSideHip As Point2d
    Private CfWaistPt, CbWaistPt As Point2d
    Private FCwd, BCwd As Double
    Private LeftTop, LeftBot As Point2d
    Private BDart, FDart, SDart As Double
    Private dpP1 As Point2d
    Private RDartLen, LDartLen As Double
    Private RDart1, LDart1, DartPt1 As Point2d
    Private RDart2, LDart2, DartPt2 As Point2d
    Private RDart3, LDart3, DartPt3 As Point2d
    Private MidDart1 As Point2d
    Private MidDart2 As Point2d
    Private MidDart3 As Point2d
    Private Waist1, Waist2 As Double
    Private CenterWaist As Point2d   ' New waist midpoint to rotate the dart armes'
    Private LegLength, WaistDartAngle As Double
    ' RIGHT SIDE ONLY
    Friend Sub CalcOneFrontSkirtXDartPoints(ByRef DartPt1 As Point2d, ByRef RDart1 As Point2d, ByRef FSideWaist As Point2d)
        ' The three ByRef parameters shadow the module fields of the same names.
        ' GetSkirtDimensions therefore fills the caller's FSideWaist, and the points computed
        ' below go back to the caller rather than into module state.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        LocateMid(RDart1, LDart1, MidDart1)
        ' Mirror of the right front dart onto negative X: RDart1 is at -FCwd, LDart1 a full FDart
        ' further out, and DartPt1 midway, LFDartLength below the waist; e.g. FCwd 3 and FDart 1.5
        ' give X -3, -4.5 and -3.75.
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(FCwd + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        ' RDart1 is then replaced by the point LinePt derives from DartPt1 and CfWaistPt, using
        ' the dart angle at DartPt1 and the leg length from DartPt1 to the centre front waist.
        WaistDartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        LegLength = LINELENGTH(CfWaistPt, DartPt1)
        LinePt(DartPt1, CfWaistPt, LegLength, WaistDartAngle, RDart1)

    End Sub
    Friend Sub DrawRightOneFrontSkirtDart()

        ' Dimensions must be reloaded on every call because FSideWaist.X is negated below; without
        ' a fresh load, a second call would flip it back.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' The dart starts FCwd from centre front and is FDart wide, with its point centred under
        ' it and LFDartLength lower (Y decreases downward); e.g. FCwd 3 and FDart 1.5 give X 3,
        ' 3.75 and 4.5.
        RDart1.X = FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = FCwd + (FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = FCwd + FDart
        LDart1.Y = CfWaistPt.Y

        LocateMid(RDart1, LDart1, MidDart1)
        FSideWaist.X = -FSideWaist.X

        ' Styles 5 and 11 draw the waist segments through DrawMarkings instead of AddLineBP and
        ' finish with a waistband piece instead of the true dart.
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            DrawMarkings(CfWaistPt, RDart1)
        Else
            AddLineBP(CfWaistPt, RDart1)
        End If
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)

        If udtStyle.LWaist = 5 Then
            DrawMarkings(LDart1, FSideWaist)
        ElseIf udtStyle.LWaist = 11 Then
            DrawMarkings(LDart1, FSideWaist)
        Else
            AddLineBP(LDart1, FSideWaist)
        End If
        ' The finished waist leaves out the dart intake: with FCwd 3, LDart1 at X 4 and the side
        ' waist at X 9 on the same Y, it is 3 + 5 = 8.
        gdFWaistLength = FCwd + LINELENGTH(LDart1, FSideWaist)

        If udtStyle.LWaist = 5 Then  ' High Waist'
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' The band's lower side corner LeftBot is found by LocatePtArc on the side curve
            ' through the side waist, a point 0.25 above the hip and the hip, at a depth of 2.5
            ' here and WaistbandWidth for the faced waist.
            LocatePtArc(FSideWaist, dpP1, FSideHip, 2.5, LeftBot)
            DrawSkirtFrontHighWaist(RDart1, LDart1, CfWaistPt, FSideWaist, LeftBot)
        End If
        If udtStyle.LWaist = 11 Then  ' Faced Waist'
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        End If
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            ' Draw the True Dart
            TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)
        End If
    End Sub
    Friend Sub DrawRightTwoFrontSkirtDarts()
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        DartPt1.X = FCwd + (FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = FCwd + FDart
        LDart1.Y = CfWaistPt.Y
        FSideWaist.X = -FSideWaist.X

        ' First Dart '
        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        MidDart2 = LocateMid1(MidDart1, FSideWaist)
        ' Both waist ends of the second dart are set off from MidDart2 on the line toward LDart1,
        ' half the dart width each way, so the second dart has the same width FDart and follows
        ' the waist direction.
        Locate(MidDart2, LDart1, FDart / 2, RDart2)
        Locate(MidDart2, LDart1, -(FDart / 2), LDart2)
        Locate(MidDart2, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        ' Only DartPt2's X is kept from LinePt. The next line resets Y so that the second dart
        ' ends 0.25 shorter than the first, measured straight down from the waist.
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)
        DartPt2.Y = CfWaistPt.Y - (udtSetting.LFDartLength - 0.25)
        AddLineBP(CfWaistPt, RDart1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)

        AddLineBP(LDart1, RDart2)
        ' Waist1 is the waist span between the two darts; summing it into gdFWaistLength leaves
        ' both intakes out.
        Waist1 = LINELENGTH(LDart1, RDart2)

        ' Second Dart '
        DrawDartLeg(RDart2, DartPt2)
        DrawDartLeg(LDart2, DartPt2)
        If udtStyle.LWaist = 11 Then  ' Faced Waist'
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y - 0.05
            DrawMarkings(LDart2, FSideWaist)
            gdFWaistLength = FCwd + Waist1 + LINELENGTH(LDart2, FSideWaist)

            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        Else
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y - 0.05
            AddLineBP(LDart2, FSideWaist)
            gdFWaistLength = FCwd + Waist1 + LINELENGTH(LDart2, FSideWaist)
        End If
        If udtStyle.LWaist <> 11 Then
            ' Draw the True Darts
            TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
        End If
    End Sub
    Friend Sub DrawRightThreeFrontSkirtDarts()
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        DartPt1.X = FCwd + (FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = FCwd + FDart
        LDart1.Y = CfWaistPt.Y
        FSideWaist.X = -FSideWaist.X

        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        ' The span from the first dart's centre to the side waist is split into thirds: MidDart2
        ' lies one third along and MidDart3 a further third beyond it, each the centre of a dart
        ' FDart wide.
        LegLength = LINELENGTH(MidDart1, FSideWaist)

        Locate(MidDart1, FSideWaist, LegLength / 3, MidDart2)
        Locate(MidDart2, LDart1, FDart / 2, RDart2)
        Locate(MidDart2, LDart1, -(FDart / 2), LDart2)
        Locate(MidDart2, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)
        DartPt2.Y = CfWaistPt.Y - (udtSetting.LFDartLength - 0.25)

        Locate(MidDart2, FSideWaist, LegLength / 3, MidDart3)
        Locate(MidDart3, LDart2, FDart / 2, RDart3)
        Locate(MidDart3, LDart2, -(FDart / 2), LDart3)
        ' The third dart is aligned on the line toward LDart2 and ends 0.5 shorter than
        ' LFDartLength; its Y is again forced after LinePt.
        Locate(MidDart3, LDart2, udtSetting.LFDartLength - 0.5, DartPt3)
        LinePt(MidDart3, DartPt3, udtSetting.LFDartLength - 0.5, -gdRAngle, DartPt3)
        DartPt3.Y = CfWaistPt.Y - (udtSetting.LFDartLength - 0.5)
        ' First Dart '
        If udtStyle.LWaist = 11 Then
            DrawMarkings(CfWaistPt, RDart1)
        Else
            AddLineBP(CfWaistPt, RDart1)
        End If
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)

        AddLineBP(LDart1, RDart2)
        Waist1 = LINELENGTH(LDart1, RDart2)

        ' Second Dart '
        DrawDartLeg(RDart2, DartPt2)
        DrawDartLeg(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        Waist2 = LINELENGTH(LDart2, RDart3)

        ' Third Dart '
        DrawDartLeg(RDart3, DartPt3)
        DrawDartLeg(LDart3, DartPt3)
        If udtStyle.LWaist = 11 Then  ' Faced Waist'
            DrawMarkings(LDart3, FSideWaist)
            ' Waist1 and Waist2 are the spans between adjacent darts, so the total counts only the
            ' waist outside the three intakes.
            gdFWaistLength = FCwd + Waist1 + Waist2 + LINELENGTH(LDart3, FSideWaist)

            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        Else
            AddLineBP(LDart3, FSideWaist)
            gdFWaistLength = FCwd + Waist1 + Waist2 + LINELENGTH(LDart3, FSideWaist)
        End If
        If udtStyle.LWaist <> 11 Then
            ' Draw the True Darts
            TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
            TrueSecondFrontDart(RDart3, LDart3, MidDart3, DartPt3)
        End If
    End Sub
    'BACK SIDE '
    Friend Sub DrawRightOneBackSkirtDart()
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' SDart from CalcSkirtDartUptake widens the back side waist below. FDart and BDart are
        ' passed here without the parentheses that the two- and three-dart routines use to pass
        ' copies.
        CalcSkirtDartUptake(FDart, BDart, SDart)
        GetHip(FHip, BHip)

        CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
        CenterWaist.Y = CbWaistPt.Y

        ' Back darts run toward negative X, offset by gdBodyWidth. LDart1 is the leg nearer centre
        ' back, RDart1 lies a full BDart further out, and DartPt1 sits midway, LBDartLength below
        ' the side waist's Y.
        LDart1.X = CbWaistPt.X - BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth + (BCwd + (BDart / 2)))
        DartPt1.Y = BSideWaist.Y - (udtSetting.LBDartLength)
        RDart1.X = -(gdBodyWidth + (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y
        ' The back side waist sits gdBodyWidth + BWaist + SDart from the origin; e.g. 10, 7 and
        ' 0.5 give X = -17.5.
        BSideWaist.X = -(gdBodyWidth + BWaist + SDart)

        MidDart1 = LocateMid1(RDart1, LDart1)
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            DrawMarkings(CbWaistPt, LDart1)
        Else
            AddLineBP(CbWaistPt, LDart1)
        End If

        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)

        If udtStyle.LWaist = 5 Then
            DrawMarkings(RDart1, BSideWaist)
        ElseIf udtStyle.LWaist = 11 Then
            DrawMarkings(RDart1, BSideWaist)
        Else
            AddLineBP(RDart1, BSideWaist)
        End If
        ' BCwd plus the span from the outer dart leg to the side waist, so BDart is not counted.
        gdBWaistLength = BCwd + LINELENGTH(RDart1, BSideWaist)

        If udtStyle.LWaist = 5 Then  '(High Waist)
            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y
            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, 2.5, LeftBot)
            DrawSkirtBackHighWaist(RDart1, LDart1, CbWaistPt, BSideWaist, LeftBot)
        End If
        If udtStyle.LWaist = 11 Then  ' Faced Waist'
            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y
            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            '  Draw the True Dart
            TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)
        End If
    End Sub
    Friend Sub DrawRightTwoBackSkirtDarts()

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' In Visual Basic, parentheses around FDart and BDart pass copies, so this call can only
        ' change SDart here.
        CalcSkirtDartUptake((FDart), (BDart), SDart)

        BSideWaist.X = -(gdBodyWidth + BWaist + SDart)
        LDart1.X = CbWaistPt.X - BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth + (BCwd + (BDart / 2)))
        DartPt1.Y = CbWaistPt.Y - (udtSetting.LBDartLength)
        RDart1.X = -(gdBodyWidth + (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y

        ' First Dart '
        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        MidDart2 = LocateMid1(MidDart1, BSideWaist)
        Locate(MidDart2, LDart1, BDart / 2, LDart2)
        Locate(MidDart2, LDart1, -(BDart / 2), RDart2)
        Locate(MidDart2, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        ' Back routines turn by +gdRAngle where the front ones use -gdRAngle; the Y reset on the
        ' next line keeps only the X that LinePt gives.
        LinePt(MidDart2, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)
        DartPt2.Y = CbWaistPt.Y - (udtSetting.LBDartLength - 0.25)

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        ' Equalises the second dart's legs by moving RDart2 along its leg through DartPt2 by the
        ' leg-length difference; e.g. legs of 4.1 and 4.0 give a move of 0.1.
        RDartLen = LDartLen - RDartLen   ' To adjust the Right Dart'
        Locate(RDart2, DartPt2, -RDartLen, RDart2)


        If udtStyle.LWaist = 11 Then
            DrawMarkings(CbWaistPt, LDart1)
        Else
            AddLineBP(CbWaistPt, LDart1)
        End If
        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)

        AddLineBP(RDart1, LDart2)
        ' This is the waist span from the first dart's outer leg to the second dart's inner leg.
        Waist1 = LINELENGTH(RDart1, LDart2)

        ' Second Dart '
        DrawDartLeg(LDart2, DartPt2)
        DrawDartLeg(RDart2, DartPt2)

        If udtStyle.LWaist = 11 Then  ' Faced Waist'
            DrawMarkings(RDart2, BSideWaist)
            gdBWaistLength = BCwd + Waist1 + LINELENGTH(RDart2, BSideWaist)

            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y
            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        Else
            AddLineBP(RDart2, BSideWaist)
            gdBWaistLength = BCwd + Waist1 + LINELENGTH(RDart2, BSideWaist)
        End If
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            ' Draw the True Darts
            TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondBackDart(RDart2, LDart2, MidDart2, DartPt2)
        End If
    End Sub
    Friend Sub DrawRightThreeBackSkirtDarts()
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcSkirtDartUptake((FDart), (BDart), SDart)

        BSideWaist.X = -(gdBodyWidth + BWaist + SDart)
        LDart1.X = CbWaistPt.X - BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth + (BCwd + (BDart / 2)))
        DartPt1.Y = CbWaistPt.Y - (udtSetting.LBDartLength)
        RDart1.X = -(gdBodyWidth + (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y

        ' First Dart '
        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        LegLength = LINELENGTH(MidDart1, BSideWaist)
        ' Thirds of the span from the first dart's centre to the back side waist place MidDart2
        ' and then MidDart3.
        Locate(MidDart1, BSideWaist, LegLength / 3, MidDart2)
        Locate(MidDart2, LDart1, BDart / 2, LDart2)
        Locate(MidDart2, LDart1, -(BDart / 2), RDart2)
        Locate(MidDart2, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)
        DartPt2.Y = CbWaistPt.Y - (udtSetting.LBDartLength - 0.25)

        Locate(MidDart2, BSideWaist, LegLength / 3, MidDart3)
        Locate(MidDart3, LDart2, BDart / 2, LDart3)
        Locate(MidDart3, LDart2, -(BDart / 2), RDart3)
        Locate(MidDart3, LDart2, udtSetting.LBDartLength - 0.5, DartPt3)
        LinePt(MidDart3, DartPt3, udtSetting.LBDartLength - 0.5, gdRAngle, DartPt3)
        DartPt3.Y = CbWaistPt.Y - (udtSetting.LBDartLength - 0.5)

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen   ' To adjust the Right Dart'
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        ' First Dart '
        If udtStyle.LWaist = 11 Then
            DrawMarkings(CbWaistPt, LDart1)
        Else
            AddLineBP(CbWaistPt, LDart1)
        End If
        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)

        AddLineBP(RDart1, LDart2)
        Waist1 = LINELENGTH(RDart1, LDart2)

        ' Second Dart '
        DrawDartLeg(LDart2, DartPt2)
        DrawDartLeg(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        Waist2 = LINELENGTH(RDart2, LDart3)

        ' Third Dart '
        DrawDartLeg(LDart3, DartPt3)
        DrawDartLeg(RDart3, DartPt3)

        If udtStyle.LWaist = 11 Then  ' Faced Waist'
            DrawMarkings(RDart3, BSideWaist)
            ' BCwd plus the three waist spans outside the darts.
            gdBWaistLength = BCwd + Waist1 + Waist2 + LINELENGTH(RDart3, BSideWaist)


            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y
            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        Else
            AddLineBP(RDart3, BSideWaist)
            gdBWaistLength = BCwd + Waist1 + Waist2 + LINELENGTH(RDart3, BSideWaist)
        End If
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            ' Draw the True Darts
            TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondBackDart(RDart2, LDart2, MidDart2, DartPt2)
            TrueThirdBackDart(RDart3, LDart3, MidDart3, DartPt3)
        End If
    End Sub
End Module
