' modCalcSkirtDarts routines of modCalcSkirtDarts.vb that 004 also compile (linked).

Partial Module modCalcSkirtDarts

    ''' <summary>
    ''' Fills every ByRef argument for the dress path from the shared measurement, setting and style
    ''' records. FHip and BHip are not parameters, so the hip widths are left in variables outside
    ''' this routine and the side points are placed from them. The layout puts center front at X = 0
    ''' and center back at X = -gdBodyWidth, with the waist on Y = SkirtFinLength and the hip line
    ''' HipDepth below it (smaller Y).
    ''' </summary>
    Friend Sub GetDressSkirtDimensions(ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef CfWaistPt As Point2d, _
    ByRef CbWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, _
    ByRef FCwd As Double, ByRef BCwd As Double, ByRef FDart As Double, ByRef BDart As Double)

        ' GetHip and GetWaist must run first, because the dart widths and both the side waist and
        ' side hip X values below are derived from FHip, BHip, FWaist and BWaist.
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        FDart = GetFrontWaistDartWidth(FWaist, FHip)
        BDart = GetBackWaistDartWidth(BWaist, BHip)

        ' Centers the front dart on the bust point. With BustPoint 3.5 and FDart 1, FCwd is 3, so
        ' the dart legs land at X = -3 and -4 and the dart point at -3.5, in line with the bust
        ' point.
        FCwd = udtMeas.BustPoint - FDart / 2 'get the position of the waist dart front center
        BCwd = udtSetting.BTorsoDartPosition

        ' Sideseam receives the same finished skirt length that is used for every waist Y value
        ' below.
        Sideseam = udtSetting.SkirtFinLength
        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.SkirtFinLength
        ' Center back lies one body width to the left of center front, and every back X below is
        ' written as an offset from this line.
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = udtSetting.SkirtFinLength

        ' Short upper torsos with no darts on a side take the side waist straight from the waist
        ' measurement. Any other case pulls the side waist 0.75 in from the hip. Example: FHip 10
        ' gives FSideWaist.X = -9.25 against FSideHip.X = -10.
        Select Case udtStyle.ULength
            Case eUpperTorsoLength.ShortTorso
                Select Case udtStyle.NumFWaistDarts
                    Case 0
                        FSideWaist.X = -FWaist
                    Case Else
                        FSideWaist.X = -(FHip - 0.75)

                End Select
                Select Case udtStyle.NumBWaistDarts
                    Case 0
                        ' Back side points are measured from center back: gdBodyWidth 20 and
                        ' BWaist 8 give BSideWaist.X = -12.
                        BSideWaist.X = -(gdBodyWidth - BWaist)
                    Case Else
                        ' With BHip 10 and gdBodyWidth 20 this gives -(20 - 9.25) = -10.75, which
                        ' is 0.75 nearer center back than BSideHip at -10.
                        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))

                End Select
            Case Else
                FSideWaist.X = -(FHip - 0.75)
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))

        End Select

        ' Both side waists share the waist Y and both side hips share the hip Y, which lets the
        ' back routines use FSideHip.Y for their back arc.
        FSideWaist.Y = udtSetting.SkirtFinLength
        BSideWaist.Y = udtSetting.SkirtFinLength
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = FSideWaist.Y - udtSetting.HipDepth

	End Sub

    ''' <summary>
    ''' Places one front dart between center front and the front side waist and draws the waist line
    ''' and dart legs. It then records the front waist length and either builds a high or faced
    ''' waistband or trues the dart. The dimensions routine chosen by garment type must run first,
    ''' because every point below is built from its outputs.
    ''' </summary>
    Friend Sub DrawOneFrontSkirtDart()

        ' Dresses use GetDressSkirtDimensions. Every other garment type goes through
        ' GetSkirtDimensions, which takes the same values in a different argument order.
        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        LocateMid(RDart1, LDart1, MidDart1)
        ' The dart is a V straight down from the waist: its legs sit FDart apart at X = -FCwd and
        ' -(FCwd + FDart), and its point is halfway between them and LFDartLength below.
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y

        ' The high-waist style draws this center-front segment through DrawMarkings instead of
        ' AddLineBP. The faced style still draws it as outline.
        If udtStyle.LWaist = eWaistType.DressCenterFrontDartHighWaist Then
            DrawMarkings(CfWaistPt, RDart1)
        Else
            AddLineBP(CfWaistPt, RDart1)
        End If
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)
        ' Between the dart and the side seam, both the high-waist and the faced style use
        ' markings. Only other styles get an outline segment.
        If udtStyle.LWaist = eWaistType.DressCenterFrontDartHighWaist Then
            DrawMarkings(LDart1, FSideWaist)
        ElseIf udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            DrawMarkings(LDart1, FSideWaist)
        Else
            AddLineBP(LDart1, FSideWaist)
        End If

        ' Front waist length leaves out the dart intake: it is the center-front segment (FCwd)
        ' plus the segment from the side dart leg to the side waist. Example: FCwd 3 and a side
        ' segment of 6 give 9.
        gdFWaistLength = FCwd + LINELENGTH(LDart1, FSideWaist)

        ' LeftBot comes from LocatePtArc, given the side waist, a point 0.25 above the side hip
        ' and the side hip itself, with 2.5 as the distance. LeftBot is then passed with the dart
        ' legs, the center-front point and the side waist point to DrawSkirtFrontHighWaist.
        If udtStyle.LWaist = eWaistType.DressCenterFrontDartHighWaist Then
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, 2.5, LeftBot)
            DrawSkirtFrontHighWaist(RDart1, LDart1, CfWaistPt, FSideWaist, LeftBot)
        End If

        ' The faced style follows the same steps but passes udtSetting.WaistbandWidth instead of
        ' 2.5 to LocatePtArc.
        If udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        End If
        ' Dart truing runs only for ordinary waist styles; the high-waist and faced routines
        ' receive the untrued legs.
        If udtStyle.LWaist <> eWaistType.DressCenterFrontDartHighWaist And udtStyle.LWaist <> eWaistType.DressCenterBackDartFacedWaist Then
            TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)
        End If

    End Sub

    ''' <summary>
    ''' Draws two front darts of equal width. The first sits at FCwd as in the one-dart case; the
    ''' second is centered halfway between the first dart's center and the side waist, with its
    ''' point 0.25 shorter and turned off the waist line. The routine then sums the waist segments
    ''' and either builds the faced waistband or trues both darts.
    ''' </summary>
    Friend Sub DrawTwoFrontSkirtDarts()

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select


        DartPt1.X = -(FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        ' MidDart1 is the top center of the first dart, on the waist directly above DartPt1. The
        ' second dart is spaced from this point, not from a leg.
        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y

        ' Example: MidDart1 at X = -3.5 and FSideWaist at X = -9.25 on the same waist Y put
        ' MidDart2 at X = -6.375.
        LocateMid(MidDart1, FSideWaist, MidDart2)
        ' Legs are placed FDart/2 either side of MidDart2 along the line toward LDart1. The
        ' positive distance moves toward center front for RDart2 and the negative one toward the
        ' side for LDart2, so the second dart matches the first in width.
        Locate(MidDart2, LDart1, FDart / 2, RDart2)
        Locate(MidDart2, LDart1, -(FDart / 2), LDart2)
        ' Locate only supplies a direction and distance along the waist. LinePt then rebuilds
        ' DartPt2 at the same distance from MidDart2, turned by -gdRAngle from that direction, so
        ' the point leaves the waist line instead of lying on it.
        Locate(MidDart2, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)

        ' The center-front segment runs from X = 0 to the first dart's center-front leg and is
        ' drawn as outline whatever the waist style.
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        AddLineBP(dpP0, dpP1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        ' Waist1 is the waist between the two darts. It is kept so that the total front waist
        ' length leaves out both dart intakes.
        Waist1 = LINELENGTH(LDart1, RDart2)

        DrawDartLeg(RDart2, DartPt2)
        DrawDartLeg(LDart2, DartPt2)
        dpP1.X = FSideWaist.X + 0.25
		dpP1.Y = FSideWaist.Y - 0.05
		AddLineBP(LDart2, FSideWaist)

		' Example: FCwd 3, Waist1 1.875 and a side segment of 2.375 give 7.25, which is the 9.25
		' span less two darts of 1.
		gdFWaistLength = FCwd + Waist1 + LINELENGTH(LDart2, FSideWaist)
        If udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        End If
        ' Both darts are trued unless the faced style is chosen. The high-waist style has no
        ' separate branch in this routine, so it is trued as well.
        If udtStyle.LWaist <> eWaistType.DressCenterBackDartFacedWaist Then
            TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
        End If

    End Sub

    ''' <summary>
    ''' Places three front darts of equal width. The first sits at FCwd; the second and third sit
    ''' one third and two thirds of the way from the first dart's center to the side waist, and each
    ''' later dart's point is a further 0.25 shorter. All segments are drawn and the waist length is
    ''' summed, then the darts go either to the faced waistband or to truing.
    ''' </summary>
    Friend Sub DrawThreeFrontSkirtDarts()

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select


        DartPt1.X = -(FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        ' LegLength is the waist distance from the first dart's center to the side. With MidDart1
        ' at -3.5 and the side at -9.5, LegLength is 6, which puts MidDart2 at -5.5 and MidDart3
        ' at -7.5.
        LegLength = LINELENGTH(MidDart1, FSideWaist)
        Locate(MidDart1, FSideWaist, LegLength / 3, MidDart2)

        Locate(MidDart2, LDart1, FDart / 2, RDart2)
        Locate(MidDart2, LDart1, -(FDart / 2), LDart2)

        Locate(MidDart2, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)

        ' MidDart3 steps a further third from MidDart2 toward the side, which lands it two thirds
        ' of LegLength from MidDart1 on a straight waist.
        Locate(MidDart2, FSideWaist, LegLength / 3, MidDart3)

        ' The third dart's legs are laid along the line toward LDart2, the second dart's side leg,
        ' using the same ±FDart/2 convention.
        Locate(MidDart3, LDart2, FDart / 2, RDart3)
        Locate(MidDart3, LDart2, -(FDart / 2), LDart3)
        ' LFDartLength - 0.5 makes the third dart 0.25 shorter than the second and 0.5 shorter
        ' than the first.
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
        Waist1 = LINELENGTH(LDart1, RDart2)
        DrawDartLeg(RDart2, DartPt2)
        DrawDartLeg(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        Waist2 = LINELENGTH(LDart2, RDart3)
        DrawDartLeg(RDart3, DartPt3)
        DrawDartLeg(LDart3, DartPt3)
        AddLineBP(LDart3, FSideWaist)


        ' Front waist length is the center-front segment, plus the two between-dart segments, plus
        ' the last segment to the side, so all three intakes are excluded.
        gdFWaistLength = FCwd + Waist1 + Waist2 + LINELENGTH(LDart3, FSideWaist)
        If udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        End If
        If udtStyle.LWaist <> eWaistType.DressCenterBackDartFacedWaist Then
            TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
            ' The third dart reuses TrueSecondFrontDart with its own legs, center and point.
            TrueSecondFrontDart(RDart3, LDart3, MidDart3, DartPt3)
        End If
    End Sub

    ''' <summary>
    ''' Computes the single front dart's waist legs and point without drawing anything, using the
    ''' same placement as DrawOneFrontSkirtDart. The parameters hide any module-level points of the
    ''' same names, so the results go to the caller's arguments.
    ''' </summary>
    Friend Sub CalcOneFrontSkirtDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select


        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3

        ' Example: FCwd 3 and FDart 1 give RDart1 X = -3, DartPt1 X = -3.5 and LDart1 X = -4, with
        ' the point LFDartLength below the waist.
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y

    End Sub

    ''' <summary>
    ''' Computes two front darts without drawing. Unlike DrawTwoFrontSkirtDarts, this routine
    ''' centers the second dart one third of the way from the first dart's side leg (CenterWaist) to
    ''' the side waist, and puts its point a full LFDartLength from the waist.
    ''' </summary>
    Friend Sub CalcTwoFrontSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
    ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)


        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        ' Example: CenterWaist at -4 and FSideWaist at -9.25 give LegLength 1.75, so MidDart2 is
        ' at -5.75 and, with FDart 1, the legs are at -5.25 and -6.25.
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3

        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)

        Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        Locate(MidDart2, CenterWaist, udtSetting.LFDartLength, DartPt2)
        ' As in the drawing routines, LinePt turns the point by -gdRAngle about MidDart2 so that
        ' it sits off the waist line at LFDartLength.
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

        DartPt1.X = -(FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y

    End Sub

    ''' <summary>
    ''' Places one back dart measured from center back and draws the center-back segment, the dart
    ''' legs and the side segment. It then records the back waist length and builds a high or faced
    ''' back waistband or trues the dart.
    ''' </summary>
    Friend Sub DrawOneBackSkirtDart()

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
        CenterWaist.Y = CbWaistPt.Y

        ' Back points are offsets from center back at X = -gdBodyWidth. With gdBodyWidth 20, BCwd
        ' 3 and BDart 1, LDart1 is at -17, DartPt1 at -16.5 and RDart1 at -16. Here LDart1 is the
        ' leg nearer center back and RDart1 the leg nearer the side.
        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
        ' The point depth is taken from BSideWaist.Y, which GetDressSkirtDimensions sets equal to
        ' the center-back waist Y.
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y
        LocateMid(RDart1, LDart1, MidDart1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        ' On the back, the center-back segment uses markings for both the high-waist and the faced
        ' style. The front did so only for the high-waist style.
        If udtStyle.LWaist = eWaistType.DressCenterFrontDartHighWaist Or udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            DrawMarkings(dpP0, dpP1)
        Else
            AddLineBP(dpP0, dpP1)
        End If
        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        If udtStyle.LWaist = eWaistType.DressCenterFrontDartHighWaist Then
            DrawMarkings(RDart1, BSideWaist)
        ElseIf udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            DrawMarkings(RDart1, BSideWaist)
        Else
            AddLineBP(RDart1, BSideWaist)
        End If
        ' Back waist length is BCwd plus the segment from the side leg to the side, leaving out
        ' the dart intake.
        gdBWaistLength = BCwd + LINELENGTH(RDart1, BSideWaist)
        If udtStyle.LWaist = eWaistType.DressCenterFrontDartHighWaist Then
            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y
            dpP1.X = BSideHip.X
            ' The arc's middle point is lifted from FSideHip.Y. GetDressSkirtDimensions gives both
            ' hips the same Y, so on the dress path this matches the back hip.
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, 2.5, LeftBot)
            DrawSkirtBackHighWaist(RDart1, LDart1, CbWaistPt, BSideWaist, LeftBot)
        End If
        If udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y

            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 0.25

            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If
        ' The dart is trued only when neither special waist style applies.
        If udtStyle.LWaist <> eWaistType.DressCenterFrontDartHighWaist And udtStyle.LWaist <> eWaistType.DressCenterBackDartFacedWaist Then
            TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)
        End If
    End Sub

    ''' <summary>
    ''' Computes the single back dart without drawing. The back dart width goes into the local
    ''' lBDart, so the shared BDart keeps its previous value, while the other dimensions are still
    ''' written to the shared variables. The first parameter receives the center-back leg and the
    ''' second the side leg.
    ''' </summary>
    Friend Sub CalcOneBackSkirtDartPoint(ByRef LDart1 As Point2d, ByRef RDart1 As Point2d, ByRef DartPt1 As Point2d)
        Dim lBDart As Double 'local Back dart variable

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, lBDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, lBDart)
        End Select

        CenterWaist.X = -(gdBodyWidth - (BCwd + lBDart))
        CenterWaist.Y = CbWaistPt.Y

        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + lBDart / 2))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + lBDart))
        RDart1.Y = CbWaistPt.Y

    End Sub

    ''' <summary>
    ''' Draws two back darts of equal width. The first sits at BCwd from center back; the second is
    ''' centered halfway between the first dart's center and the back side waist, with its point
    ''' 0.25 shorter. The second dart's side leg is then adjusted so that both of its legs have the
    ''' same length before drawing.
    ''' </summary>
    Friend Sub DrawTwoBackSkirtDarts()

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y

        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y

        LocateMid(MidDart1, BSideWaist, MidDart2)

        ' Back legs take the opposite signs from the front: the positive distance toward LDart1
        ' (center back) gives LDart2, and the negative one gives RDart2 on the side.
        Locate(MidDart2, LDart1, BDart / 2, LDart2)
        Locate(MidDart2, LDart1, -(BDart / 2), RDart2)
        Locate(MidDart2, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        ' The back point is turned by +gdRAngle, the opposite sign to the front, because the
        ' direction from MidDart2 toward LDart1 runs the other way along the waist.
        LinePt(MidDart2, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)

        ' Leg matching: RDartLen becomes the shortfall of the side leg against the center-back
        ' leg, and Locate moves RDart2 that far along its own leg, away from DartPt2 when the
        ' shortfall is positive. Example: legs of 5.00 and 4.94 give 0.06, which lengthens the
        ' side leg to 5.00.
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
		AddLineBP(CbWaistPt, dpP1)
        DrawDartLeg(LDart1, DartPt1)
		DrawDartLeg(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
		Waist1 = LINELENGTH(RDart1, LDart2)
		DrawDartLeg(LDart2, DartPt2)
		DrawDartLeg(RDart2, DartPt2)
		AddLineBP(RDart2, BSideWaist)

		' The back waist sum uses the adjusted RDart2, so the side segment reflects the moved leg.
		gdBWaistLength = BCwd + Waist1 + LINELENGTH(RDart2, BSideWaist)
        If udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y
            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If
        ' Truing is skipped for both the high-waist and the faced style, but only the faced style
        ' builds a waistband in this routine.
        If udtStyle.LWaist <> eWaistType.DressCenterFrontDartHighWaist And udtStyle.LWaist <> eWaistType.DressCenterBackDartFacedWaist Then
            TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondBackDart(RDart2, LDart2, MidDart2, DartPt2)

        End If

    End Sub

    ''' <summary>
    ''' Draws three back darts. The second and third sit one and two thirds of the way from the
    ''' first dart's center to the back side waist, with points 0.25 and 0.5 shorter than the first,
    ''' turned by +gdRAngle as in the two-dart case.
    ''' </summary>
    Friend Sub DrawThreeBackSkirtDarts()

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select


        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y

        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        LegLength = LINELENGTH(MidDart1, BSideWaist)
        Locate(MidDart1, BSideWaist, LegLength / 3, MidDart2)

        Locate(MidDart2, LDart1, BDart / 2, LDart2)
        Locate(MidDart2, LDart1, -(BDart / 2), RDart2)
        Locate(MidDart2, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)

        Locate(MidDart2, BSideWaist, LegLength / 3, MidDart3)

        ' The third dart's legs are laid along the line toward LDart2, the second dart's
        ' center-back leg.
        Locate(MidDart3, LDart2, BDart / 2, LDart3)
        Locate(MidDart3, LDart2, -(BDart / 2), RDart3)

        Locate(MidDart3, LDart2, udtSetting.LBDartLength - 0.5, DartPt3)
        LinePt(MidDart3, DartPt3, udtSetting.LBDartLength - 0.5, gdRAngle, DartPt3)

        ' The second dart's side leg is matched to its center-back leg with the same
        ' shortfall-and-move step as in DrawTwoBackSkirtDarts.
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP1)
        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        Waist1 = LINELENGTH(RDart1, LDart2)
        DrawDartLeg(LDart2, DartPt2)
        DrawDartLeg(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        Waist2 = LINELENGTH(RDart2, LDart3)
        DrawDartLeg(LDart3, DartPt3)
        DrawDartLeg(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)

        ' Back waist length sums BCwd, the two between-dart segments and the last segment to the
        ' side.
        gdBWaistLength = BCwd + Waist1 + Waist2 + LINELENGTH(RDart3, BSideWaist)
        If udtStyle.LWaist = eWaistType.DressCenterBackDartFacedWaist Then
            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y

            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 0.25

            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If
        If udtStyle.LWaist <> eWaistType.DressCenterFrontDartHighWaist And udtStyle.LWaist <> eWaistType.DressCenterBackDartFacedWaist Then
            TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondBackDart(RDart2, LDart2, MidDart2, DartPt2)

            ' The third dart is trued with TrueThirdBackDart against MidDart3.
            TrueThirdBackDart(RDart3, LDart3, MidDart3, DartPt3)
        End If

    End Sub

    ''' <summary>
    ''' Computes two back darts without drawing. The second is centered one third of the way from
    ''' the first dart's side leg to the back side waist, and its point lies straight below MidDart2
    ''' at the full LBDartLength. Its side leg is then moved to match the center-back leg.
    ''' </summary>
    Friend Sub CalcTwoBackSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
    ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

		CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
		CenterWaist.Y = CbWaistPt.Y
		LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
		Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
		' Example: CenterWaist at -16 and BSideWaist at -10.75 give LegLength 1.75 and MidDart2 at
		' -14.25. With BDart 1, RDart2 lands at -13.75 and LDart2 at -14.75.
		Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
		Locate(MidDart2, CenterWaist, BDart / 2, LDart2)

		DartPt2.X = MidDart2.X
		DartPt2.Y = BSideWaist.Y - udtSetting.LBDartLength
		LDart1.X = CbWaistPt.X + BCwd
		LDart1.Y = CbWaistPt.Y
		DartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
		DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
		RDart1.X = -(gdBodyWidth - (BCwd + BDart))
		RDart1.Y = CbWaistPt.Y
		' This is the same leg-matching step used by the back drawing routines.
		RDartLen = LINELENGTH(RDart2, DartPt2)
		LDartLen = LINELENGTH(LDart2, DartPt2)
		RDartLen = LDartLen - RDartLen
		Locate(RDart2, DartPt2, -RDartLen, RDart2)
	End Sub

    ''' <summary>
    ''' Builds an elastic-waist front. The dart width is halved and the first dart is placed at
    ''' udtSetting.FDartPosition instead of FCwd. A second dart is calculated and returned through
    ''' the ByRef arguments, but only the first dart is drawn and trued. FSideWaist is a parameter,
    ''' so the dimensions routine writes the side waist straight into the caller's point.
    ''' </summary>
    Friend Sub DrawElasticFrontSkirtDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, _
    ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, _
    ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        Dim MidDart1, CenterDart1 As Point2d     'front dart calculations
        Dim CenterDartLen As Double

        ' FDart is not local here, so the halved width stays in it after this routine returns,
        ' until a dimensions routine sets it again. Example: FDart 2 becomes 1.
        FDart = FDart / 2

        CenterDart1.X = -(udtSetting.FDartPosition + FDart)
        CenterDart1.Y = CfWaistPt.Y

        CenterDartLen = LINELENGTH(CenterDart1, FSideWaist) / 3
        Locate(CenterDart1, FSideWaist, CenterDartLen, MidDart1)
        ' After the halving, the second dart's legs sit FDart/2 either side of MidDart1, which
        ' makes that dart a quarter of the original width.
        Locate(MidDart1, CenterDart1, FDart / 2, RDart2)
        Locate(MidDart1, CenterDart1, -(FDart / 2), LDart2)
        Locate(MidDart1, CenterDart1, udtSetting.LFDartLength, DartPt2)
        LinePt(MidDart1, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

        ' Example: FDartPosition 3 and a halved FDart of 1 put RDart1 at X = -3, DartPt1 at -3.5
        ' and LDart1 at -4, with center front at 0.
        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = RDart1.X - FDart / 2
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = RDart1.X - FDart
        LDart1.Y = CfWaistPt.Y

        AddLineBP(CfWaistPt, RDart1)
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)
        AddLineBP(FSideWaist, LDart1)
        WaistLen2 = LINELENGTH(FSideWaist, LDart1)

        ' Front waist length is the two waist segments on either side of the single drawn dart, so
        ' the intake is left out.
        gdFWaistLength = WaistLen1 + WaistLen2
        TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)

    End Sub

    ''' <summary>
    ''' Builds an elastic-waist back. The back dart width is halved and the dart is placed at
    ''' udtSetting.BDartPosition from center back, then drawn with the waist segments and trued.
    ''' BSideWaist is a parameter, so the caller's point receives the back side waist.
    ''' </summary>
    Friend Sub DrawElasticBackSkirtDarts(ByRef BSideWaist As Point2d)

        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        Dim MidDart1, CenterDart1, LDart2, RDart2 As Point2d     'back dart calculations
        Dim CenterDartLen As Double

        Dim LegStart1, DartPoint1, DartPoint2, LDart1, RDart1 As Point2d
        Dim RDartLen, LDartLen As Double

        ' BDart is halved in place, just as FDart is in the front version, and the new value
        ' persists after return.
        BDart = BDart / 2
        CenterDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        CenterDart1.Y = CbWaistPt.Y

        CenterDartLen = LINELENGTH(CenterDart1, BSideWaist) / 3
        Locate(CenterDart1, BSideWaist, CenterDartLen, MidDart1)
        Locate(MidDart1, CenterDart1, -(BDart / 2), RDart2)
        Locate(MidDart1, CenterDart1, BDart / 2, LDart2)

        DartPoint2.X = MidDart1.X
        DartPoint2.Y = CbWaistPt.Y - udtSetting.LBDartLength

        ' Example: center back at -20, BDartPosition 3 and a halved BDart of 1 give LegStart1 at
        ' -17, DartPoint1 at -16.5 and RDart1 at -16. LegStart1 and LDart1 are the same point.
        LegStart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LegStart1.Y = CbWaistPt.Y
        DartPoint1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPoint1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y


        RDartLen = LINELENGTH(RDart2, DartPoint2)
        LDartLen = LINELENGTH(LDart2, DartPoint2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPoint2, -RDartLen, RDart2)

        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y

        AddLineBP(CbWaistPt, LDart1)
        WaistLen1 = LINELENGTH(CbWaistPt, LDart1)
        DrawDartLeg(LegStart1, DartPoint1)
        DrawDartLeg(RDart1, DartPoint1)
        AddLineBP(RDart1, BSideWaist)
        WaistLen2 = LINELENGTH(RDart1, BSideWaist)

        ' Back waist length is the center-back segment plus the side segment, so the halved intake
        ' is left out.
        gdBWaistLength = WaistLen1 + WaistLen2
        TrueFirstBackDart(RDart1, LegStart1, MidDart1, DartPoint1)

    End Sub

End Module
