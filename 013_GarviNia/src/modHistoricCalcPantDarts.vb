''' <summary>
''' Works out the pant front and back block from measurements and settings: hip and waist quarters,
''' crotch extensions, grain and hem widths, dart uptake, and the key waist, hip and crotch points,
''' all handed back through ByRef arguments. HistoricGetPantDimensions drives the work and calls the
''' two waist-length functions after any waist drops, so dart widths can be corrected until the
''' waist traced around the darts matches the target. The module fields are shared scratch:
''' LegLength and WaistLen1 to WaistLen4 are overwritten by each length function, and FHip, BHip and
''' the seam heights persist between calls. JEANSCROTCH supplies a banded front crotch extension,
''' and the True…Dart subs draw a peaked dart top and its centre line.
''' </summary>
Module modHistoricCalcPantDarts
#Region " Total length through the darts for pants front and back "
    ''' <summary>
    ''' One third of the waist span from the far leg of the first dart to the side waist; each
    ''' length function recomputes it before placing the later darts.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' Scratch point 0.25 above a side hip, used as the middle argument of LocatePtArc during a
    ''' sideseam drop.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim FHip As Double
    Dim BHip As Double
    Dim Sideseam As Double
    ''' <summary>
    ''' Combination sets these 0.125 and 0.25 below the sideseam; other styles set both equal to
    ''' gdSideseam.
    ''' </summary>
    Dim CFront As Double
    Dim CBack As Double
    Dim Crotch As Double
    Dim FWaistLen As Double
    Dim BWaistLen As Double
    Dim BustAdj As Double
    ''' <summary>
    ''' Segment lengths of the latest waist trace; only the branch for the current dart count fills
    ''' them, so the higher ones can still hold values from an earlier call.
    ''' </summary>
    Dim WaistLen1 As Double
    Dim WaistLen2 As Double
    Dim WaistLen3 As Double
    Dim WaistLen4 As Double

    ''' <summary>
    ''' Fills every pattern measure and point through its ByRef arguments. Outside the Combination
    ''' style, FDart and BDart come back already corrected for the traced waist length; in
    ''' Combination they stay as CalcPantDartUptake returned them.
    ''' </summary>
    Friend Sub HistoricGetPantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d,
                                         ByRef BSideWaist As Point2d, ByRef FMidHip As Point2d, ByRef BMidHip As Point2d,
                                         ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef CrotchPt As Point2d,
                                         ByRef BCrotchPt As Point2d, ByRef FMidCrotch As Point2d, ByRef BMidCrotch As Point2d,
                                         ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double,
                                         ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double,
                                         ByRef FCrotchExt As Double, ByRef BCrotchExt As Double, ByRef FDart As Double,
                                         ByRef BDart As Double, ByRef SDart As Double)

        Dim TotalHipCrotch As Double
        Dim TotalSum As Double

        With udtStyleText

            ' Combination takes hip, waist and bust values from helper routines; every other style
            ' splits circumference plus ease into equal quarters.
            Select Case .UStyle
                Case "Combination"
                    BustCupAdjustment(BustAdj)
                    GetHip(FHip, BHip)
                    GetWaist(FWaist, BWaist)
                    Sideseam = gdSideseam
                    CFront = Sideseam - 0.125
                    CBack = Sideseam - 0.25
                Case Else
                    FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                    BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                    ' SSMove moves width between front and back without changing their sum, since
                    ' both branches take it off the back; e.g. waist 28 plus ease 1 gives 7.25
                    ' each, and SSMove 0.5 makes front 7.75 and back 6.75.
                    Select Case udtSetting.SSMove
                        Case 0
                        Case Is > 0
                            FWaist = FWaist + udtSetting.SSMove
                            BWaist = BWaist - udtSetting.SSMove
                        Case Is < 0
                            FWaist = FWaist + udtSetting.SSMove
                            BWaist = BWaist + Math.Abs(udtSetting.SSMove)
                    End Select

                    ' Hips follow the same quarter split and SSMove shift as the waist, e.g. hip
                    ' 38 plus ease 2 gives 10 each, and SSMove -0.25 gives front 9.75 and back
                    ' 10.25.
                    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
                    BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
                    Select Case udtSetting.SSMove
                        Case 0
                        Case Is > 0
                            FHip = FHip + udtSetting.SSMove
                            BHip = BHip - udtSetting.SSMove
                        Case Is < 0
                            FHip = FHip + udtSetting.SSMove
                            BHip = BHip + Math.Abs(udtSetting.SSMove)
                    End Select

                    ' Outside Combination, centre front, centre back and sideseam all share the
                    ' gdSideseam height.
                    CFront = gdSideseam
                    CBack = gdSideseam
                    Sideseam = CFront
            End Select

            ' Copies the final hip quarters, after any SSMove shift, into the gd globals.
            gdFrontHip = FHip
            gdBackHip = BHip

            ' Any CrotchCut other than 2 or 3 uses the jeans formula; shorts drop the 0.75 back
            ' reduction, and extreme low takes the front from the JEANSCROTCH table and cuts the
            ' back by 1.
            Select Case udtStyle.CrotchCut
                'Jeans
                Case 1
                    FCrotchExt = (FHip * gdFCrotch) + udtSetting.FCrotchExt
                    BCrotchExt = (BHip * gdBCrotch - 0.75) + udtSetting.BCrotchExt
                    'Shorts
                Case 2
                    FCrotchExt = (FHip * gdFCrotch) + udtSetting.FCrotchExt
                    BCrotchExt = (BHip * gdBCrotch) + udtSetting.BCrotchExt
                    'Extreme Low
                Case 3
                    FCrotchExt = (JEANSCROTCH()) + udtSetting.FCrotchExt
                    BCrotchExt = (BHip * gdBCrotch - 1) + udtSetting.BCrotchExt
                Case Else
                    FCrotchExt = (FHip * gdFCrotch) + udtSetting.FCrotchExt
                    BCrotchExt = (BHip * gdBCrotch - 0.75) + udtSetting.BCrotchExt
            End Select

            ' Both hips plus both crotch extensions must reach thigh plus 3.5, and any shortfall
            ' is split evenly; e.g. 10+10+2+3 = 25 against thigh 22 (25.5) adds 0.25 to each
            ' extension, giving exactly 25.5.
            TotalHipCrotch = FHip + BHip + (FCrotchExt + BCrotchExt)
            TotalSum = TotalHipCrotch - (gdThighCir + 3.5)
            If TotalHipCrotch < gdThighCir + 3.5 Then
                FCrotchExt = FCrotchExt + Math.Abs(TotalSum / 2)
                BCrotchExt = BCrotchExt + Math.Abs(TotalSum / 2)
            End If
            ' Half the span between the front side hip at X -FHip and the crotch point at X
            ' FCrotchExt.
            FGrain = (FHip + FCrotchExt) / 2
            ' gdBodyWidth cancels, so this equals (BHip + BCrotchExt) / 2, the back counterpart of
            ' FGrain.
            BGrain = (gdBodyWidth + BCrotchExt - (gdBodyWidth - BHip)) / 2

            ' The hem circumference is halved with 0.25 shifted to the back, e.g. 16 gives front
            ' 7.75 and back 8.25; SSMove is then applied as for waist and hip.
            FHem = udtSetting.PantHemCir / 2 - 0.25
            BHem = udtSetting.PantHemCir / 2 + 0.25
            Select Case udtSetting.SSMove
                Case 0
                Case Is > 0
                    FHem = FHem + udtSetting.SSMove
                    BHem = BHem - udtSetting.SSMove
                Case Is < 0
                    FHem = FHem + udtSetting.SSMove
                    BHem = BHem + Math.Abs(udtSetting.SSMove)
            End Select

            ' Dart uptake is taken after the hips are set, and the Else coordinates below use
            ' SDart at the side and FDart and BDart at the centres, so this call must stay before
            ' them.
            Call CalcPantDartUptake(FDart, BDart, SDart)
            Select Case .UStyle
                Case "Combination"
                    ' Combination fixes centre front at X 0 and centre back at X -gdBodyWidth,
                    ' takes a fixed 3/4 off the hips at the side waist, and puts the mid hip only
                    ' half the hip depth below the waist.
                    CfWaistPt.X = 0
                    CfWaistPt.Y = gdSideseam
                    CbWaistPt.X = -gdBodyWidth
                    CbWaistPt.Y = gdSideseam

                    FSideWaist.X = -(FHip - 3 / 4)
                    FSideWaist.Y = gdSideseam
                    BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
                    BSideWaist.Y = gdSideseam

                    ' Crotch points sit one crotch depth plus ease below the side waist and beyond
                    ' the centre lines by the crotch extensions: front toward +X, back past
                    ' -gdBodyWidth.
                    Crotch = gdCrotchDepth + udtSetting.CrotchEase
                    CrotchPt.X = FCrotchExt
                    CrotchPt.Y = FSideWaist.Y - Crotch
                    BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                    BCrotchPt.Y = BSideWaist.Y - Crotch

                    FMidHip.X = 0
                    FMidHip.Y = gdSideseam - (udtSetting.HipDepth / 2)
                    BMidHip.X = -gdBodyWidth
                    BMidHip.Y = gdSideseam - (udtSetting.HipDepth / 2)


                Case Else
                    ' Front centre is set in by FDart, back centre by BDart, and the side waists
                    ' are taken in from the hip by SDart; e.g. FHip 10 with SDart 0.5 puts
                    ' FSideWaist at X -9.5.
                    CfWaistPt.X = -FDart
                    CfWaistPt.Y = CFront
                    CbWaistPt.X = -(gdBodyWidth - BDart)
                    CbWaistPt.Y = CBack
                    FSideWaist.X = -(FHip - SDart)
                    FSideWaist.Y = Sideseam
                    BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
                    BSideWaist.Y = Sideseam
                    Crotch = gdCrotchDepth + udtSetting.CrotchEase
                    CrotchPt.X = FCrotchExt
                    CrotchPt.Y = FSideWaist.Y - Crotch
                    BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                    BCrotchPt.Y = BSideWaist.Y - Crotch
                    FMidHip.X = 0
                    ' Mid hips sit a full hip depth below the waist here; BMidHip keeps the centre
                    ' back X, so it starts BHip - BDart from BSideHip (e.g. 10 - 1 = 9), and the
                    ' later Locate from BSideHip is given BHip.
                    FMidHip.Y = FSideWaist.Y - udtSetting.HipDepth
                    BMidHip.X = CbWaistPt.X
                    BMidHip.Y = BSideWaist.Y - udtSetting.HipDepth
            End Select

            ' Side hips take their heights from the side waists before any drop, so the drops
            ' below move only the waist points.
            FSideHip.X = -FHip
            FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth




            ' Each drop runs only when its setting is non-zero and writes back into the waist
            ' point it starts from; the hip and crotch points are already fixed and do not follow.
            If Not udtSetting.CfDrop = 0.0# Then
                ' Locate runs from the centre front waist toward the front mid hip by CfDrop.
                Call Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)
            End If
            '
            ' Back Drop
            '
            If Not udtSetting.CbDrop = 0.0# Then
                Call Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)
            End If
            '
            ' Sideseam Drop
            '
            If Not udtSetting.SsDrop = 0.0# Then
                ' Each side waist is moved by LocatePtArc by SsDrop, with a helper point 0.25
                ' above the matching side hip.
                dpP0.X = FSideHip.X
                dpP0.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)
                dpP0.X = BSideHip.X
                dpP0.Y = BSideHip.Y + 0.25
                Call LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
            End If
            Select Case .UStyle
                Case "Combination"
                    ' Combination builds the front mid crotch from the mid hip and the centre
                    ' front waist as it stands after any drop, and puts the back mid crotch 1/2
                    ' below the back mid hip; both then add the width and height settings.
                    Call Locate(FMidHip, CfWaistPt, -1 / 4, FMidCrotch)
                    FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth
                    FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight

                    BMidCrotch.X = BMidHip.X + udtSetting.BCrotchWidth
                    BMidCrotch.Y = (BMidHip.Y - 1 / 2) + udtSetting.BCrotchHeight
                Case Else
                    ' The waist is traced after the drops, so the dart correction below reflects
                    ' the dropped waist line.
                    FWaistLen = HistoricCalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
                    BWaistLen = HistoricCalcBackWaistLength(CbWaistPt, BSideWaist, BDart)
                    '
                    ' adjust for more or less than 0 darts
                    '
                    If FWaistLen <> FWaist Or BWaistLen <> BWaist Then
                        If udtStyle.NumFWaistDarts > 0 Then
                            FDart = FDart + ((FWaistLen - FWaist) / udtStyle.NumFWaistDarts)
                        Else
                            ' With no front darts, the whole excess is taken off at centre front
                            ' by shifting CfWaistPt; with no back darts, the back is left as is,
                            ' and because the back trace returns 0 for that count this block still
                            ' runs for the front.
                            FDart = FWaistLen - FWaist
                            CfWaistPt.X = CfWaistPt.X - FDart
                        End If
                        If udtStyle.NumBWaistDarts > 0 Then
                            BDart = BDart + ((BWaistLen - BWaist) / udtStyle.NumBWaistDarts)
                        End If
                    End If

                    '
                    ' lift up on mid hip
                    '
                    Call Locate(FSideHip, FMidHip, FHip, FMidHip)
                    '
                    ' mid crotch point
                    '
                    Call Locate(FMidHip, CfWaistPt, -1 / 4, FMidCrotch)
                    ' The front mid crotch comes from Locate with -1/4 between the mid hip and the
                    ' centre front waist, then is offset by the crotch width and height settings.
                    FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth
                    FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight
                    '
                    '
                    Call Locate(BSideHip, BMidHip, BHip, BMidHip)
                    '
                    ' back mid crotch point
                    '
                    Call Locate(BMidHip, CbWaistPt, -1 / 4, BMidCrotch)
                    BMidCrotch.X = BMidCrotch.X + udtSetting.BCrotchWidth
                    ' The back mid crotch sits 1/4 beyond the back mid hip along the centre back
                    ' line, plus the back width and height settings.
                    BMidCrotch.Y = BMidCrotch.Y + udtSetting.BCrotchHeight


            End Select

        End With

    End Sub

    ''' <summary>
    ''' Measures the front waist from centre front to side seam, leaving out each dart opening.
    ''' Every dart is taken as FDart wide, which is why the caller shares any excess equally; a
    ''' count above 3 matches no case and returns 0.
    ''' </summary>
    Friend Function HistoricCalcFrontWaistLength(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FDart As Double) As Double

        Dim FCbWaistPt As Point2d
        Dim FWaistDart1 As Point2d
        Dim FWaistDart2 As Point2d
        Dim FDart1CurveStart As Point2d
        Dim FDart2CurveStart As Point2d
        Dim LFWaistPt1 As Point2d
        Dim RFWaistPt1 As Point2d
        Dim LFWaistPt2 As Point2d
        Dim RFWaistPt2 As Point2d
        '
        ' check waist length
        '
        FCbWaistPt.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        FCbWaistPt.Y = CfWaistPt.Y
        ' LegLength is a third of the remaining span, e.g. 6 gives 2, and is kept in the shared
        ' module field.
        LegLength = LINELENGTH(FCbWaistPt, FSideWaist) / 3

        With udtStyle
            Select Case .NumFWaistDarts
                Case 0
                    ' With no darts, the waist is the straight line from centre front to side.
                    HistoricCalcFrontWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    '
                    ' Front Waist Length 1 waist dart
                    '
                Case 1
                    ' Dart legs lie level with centre front, e.g. CF at X 0, position 3 and dart 1
                    ' put them at -3 and -4; a level side at -9 then gives 3 + 5 = 8.
                    FWaistDart1.X = CfWaistPt.X - udtSetting.FDartPosition
                    FWaistDart1.Y = CfWaistPt.Y
                    FWaistDart2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                    FWaistDart2.Y = CfWaistPt.Y
                    WaistLen1 = LINELENGTH(CfWaistPt, FWaistDart1)
                    WaistLen2 = LINELENGTH(FWaistDart2, FSideWaist)
                    HistoricCalcFrontWaistLength = WaistLen1 + WaistLen2
                    '
                    ' Front Waist Length 2 waist darts
                    '
                Case 2
                    FWaistDart1.X = CfWaistPt.X - udtSetting.FDartPosition
                    FWaistDart1.Y = CfWaistPt.Y
                    FWaistDart2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                    FWaistDart2.Y = CfWaistPt.Y

                    ' The second dart is centred LegLength from FCbWaistPt toward the side, with
                    ' legs placed FDart/2 either side of that centre.
                    Call Locate(FCbWaistPt, FSideWaist, LegLength, FDart1CurveStart)
                    Call Locate(FDart1CurveStart, FCbWaistPt, FDart / 2, RFWaistPt1)
                    Call Locate(FDart1CurveStart, FCbWaistPt, -FDart / 2, LFWaistPt1)

                    WaistLen1 = LINELENGTH(CfWaistPt, FWaistDart1)
                    ' WaistLen2 runs from the first dart's far leg to the second dart's near leg,
                    ' and WaistLen3 from its far leg to the side, skipping both openings.
                    WaistLen2 = LINELENGTH(FWaistDart2, RFWaistPt1)
                    WaistLen3 = LINELENGTH(LFWaistPt1, FSideWaist)
                    HistoricCalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3
                    '
                    ' Front Waist Length 3 waist darts
                    '
                Case 3
                    FWaistDart1.X = CfWaistPt.X - udtSetting.FDartPosition
                    FWaistDart1.Y = CfWaistPt.Y
                    FWaistDart2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                    FWaistDart2.Y = CfWaistPt.Y

                    Call Locate(FCbWaistPt, FSideWaist, LegLength, FDart1CurveStart)
                    Call Locate(FDart1CurveStart, FCbWaistPt, FDart / 2, RFWaistPt1)
                    Call Locate(FDart1CurveStart, FCbWaistPt, -FDart / 2, LFWaistPt1)

                    ' The third dart is centred LegLength in from the side, so the two later dart
                    ' centres sit at one and two thirds of the span after the first dart.
                    Call Locate(FSideWaist, FCbWaistPt, LegLength, FDart2CurveStart)
                    Call Locate(FDart2CurveStart, FCbWaistPt, FDart / 2, RFWaistPt2)
                    Call Locate(FDart2CurveStart, FCbWaistPt, -FDart / 2, LFWaistPt2)

                    WaistLen1 = LINELENGTH(CfWaistPt, FWaistDart1)
                    WaistLen2 = LINELENGTH(FWaistDart2, RFWaistPt1)
                    WaistLen3 = LINELENGTH(LFWaistPt1, RFWaistPt2)
                    WaistLen4 = LINELENGTH(LFWaistPt2, FSideWaist)
                    HistoricCalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
            End Select
        End With

    End Function

    ''' <summary>
    ''' Measures the back waist from centre back, toward +X, to the side seam, leaving out the dart
    ''' openings; with 0 or more than 3 darts no branch assigns the result, so it returns 0.
    ''' </summary>
    Friend Function HistoricCalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double

        Dim BCfWaistPt As Point2d
        Dim BWaistDartEnd As Point2d
        Dim BWaistDartStart As Point2d
        Dim LBWaistPt1 As Point2d
        Dim RBWaistPt1 As Point2d
        Dim RBWaistPt2 As Point2d
        Dim LBWaistPt2 As Point2d
        Dim BDart2CurveStart As Point2d
        Dim RBWaistPt3 As Point2d
        '
        ' Total Length Through Back Waist Darts
        '
        BCfWaistPt.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        BCfWaistPt.Y = CbWaistPt.Y
        LegLength = LINELENGTH(BCfWaistPt, BSideWaist) / 3


        With udtStyle
            Select Case .NumBWaistDarts
                Case 0

                    '
                    ' Back Waist Length 1 waist dart
                    '
                Case 1
                    BWaistDartEnd.X = CbWaistPt.X + udtSetting.BDartPosition
                    BWaistDartEnd.Y = CbWaistPt.Y
                    BWaistDartStart.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                    BWaistDartStart.Y = CbWaistPt.Y
                    WaistLen1 = LINELENGTH(CbWaistPt, BWaistDartEnd)
                    WaistLen2 = LINELENGTH(BWaistDartStart, BSideWaist)
                    HistoricCalcBackWaistLength = WaistLen1 + WaistLen2
                    '
                    ' Back Waist Length 2 waist darts
                    '
                Case 2

                    ' The second back dart is centred LegLength from BCfWaistPt toward the side,
                    ' with legs BDart/2 either side.
                    Call Locate(BCfWaistPt, BSideWaist, LegLength, LBWaistPt1)
                    Call Locate(LBWaistPt1, BCfWaistPt, -(BDart / 2), RBWaistPt1)
                    Call Locate(LBWaistPt1, BCfWaistPt, BDart / 2, RBWaistPt2)

                    Dim p3 As Point2d
                    Dim DistDif, Dist1, Dist2 As Double
                    ' p3 lies straight below the dart centre, LBDartLength beneath the centre back
                    ' waist height; RBWaistPt1 is then re-placed along its line to p3 using the
                    ' leg-length difference, e.g. legs 5.0 and 5.1 give DistDif 0.1.
                    p3.X = LBWaistPt1.X
                    p3.Y = CbWaistPt.Y - udtSetting.LBDartLength
                    Dist1 = LINELENGTH(RBWaistPt1, p3)
                    Dist2 = LINELENGTH(RBWaistPt2, p3)
                    DistDif = Dist2 - Dist1
                    Call Locate(RBWaistPt1, p3, -DistDif, RBWaistPt1)

                    BWaistDartEnd.X = CbWaistPt.X + udtSetting.BDartPosition
                    BWaistDartEnd.Y = CbWaistPt.Y

                    BWaistDartStart.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                    BWaistDartStart.Y = CbWaistPt.Y

                    ' The re-placed RBWaistPt1 starts the stretch to the side, so the adjustment
                    ' above changes the measured length.
                    WaistLen1 = LINELENGTH(CbWaistPt, BWaistDartEnd)
                    WaistLen2 = LINELENGTH(BWaistDartStart, RBWaistPt2)
                    WaistLen3 = LINELENGTH(RBWaistPt1, BSideWaist)
                    HistoricCalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3

                Case 3

                    ' Three darts repeat the two-dart placement and leg adjustment, then add a
                    ' third dart centred LegLength in from the side waist; only the second dart's
                    ' leg is adjusted.
                    Call Locate(BCfWaistPt, BSideWaist, LegLength, LBWaistPt1)
                    Call Locate(LBWaistPt1, BCfWaistPt, -(BDart / 2), RBWaistPt1)
                    Call Locate(LBWaistPt1, BCfWaistPt, BDart / 2, RBWaistPt2)

                    Dim p3 As Point2d
                    Dim DistDif, Dist1, Dist2 As Double
                    p3.X = LBWaistPt1.X
                    p3.Y = CbWaistPt.Y - udtSetting.LBDartLength
                    Dist1 = LINELENGTH(RBWaistPt1, p3)
                    Dist2 = LINELENGTH(RBWaistPt2, p3)
                    DistDif = Dist2 - Dist1
                    Call Locate(RBWaistPt1, p3, -DistDif, RBWaistPt1)

                    Call Locate(BSideWaist, BCfWaistPt, LegLength, BDart2CurveStart)
                    Call Locate(BDart2CurveStart, BSideWaist, -(BDart / 2), LBWaistPt2)
                    Call Locate(BDart2CurveStart, BSideWaist, BDart / 2, RBWaistPt3)

                    BWaistDartStart.X = CbWaistPt.X + udtSetting.BDartPosition
                    BWaistDartStart.Y = CbWaistPt.Y
                    BWaistDartEnd.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                    BWaistDartEnd.Y = CbWaistPt.Y

                    WaistLen1 = LINELENGTH(CbWaistPt, BWaistDartStart)
                    WaistLen2 = LINELENGTH(BWaistDartEnd, RBWaistPt2)
                    WaistLen3 = LINELENGTH(RBWaistPt1, LBWaistPt2)
                    WaistLen4 = LINELENGTH(RBWaistPt3, BSideWaist)
                    HistoricCalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
            End Select
        End With

    End Function

    ''' <summary>
    ''' Returns half of a value banded by hip circumference. The Ifs run in order and the last true
    ''' one wins, so a HipCir of 0, which also passes the &lt; 32 test, ends at 1.375. Bands are 1
    ''' wide below 36, then 36 to 40, then 2 wide; e.g. 45 gives 2.375, and 70 or more gives 4.
    ''' </summary>
    Friend Function JEANSCROTCH() As Double

        If udtMeas.HipCir = 0 Then JEANSCROTCH = 0
        If udtMeas.HipCir < 32 Then JEANSCROTCH = 2.75 / 2

        If udtMeas.HipCir >= 32 And udtMeas.HipCir < 33 Then JEANSCROTCH = 3 / 2
        If udtMeas.HipCir >= 33 And udtMeas.HipCir < 34 Then JEANSCROTCH = 3.25 / 2
        If udtMeas.HipCir >= 34 And udtMeas.HipCir < 35 Then JEANSCROTCH = 3.5 / 2
        If udtMeas.HipCir >= 35 And udtMeas.HipCir < 36 Then JEANSCROTCH = 3.75 / 2
        If udtMeas.HipCir >= 36 And udtMeas.HipCir < 40 Then JEANSCROTCH = 4 / 2
        If udtMeas.HipCir >= 40 And udtMeas.HipCir < 42 Then JEANSCROTCH = 4.25 / 2
        If udtMeas.HipCir >= 42 And udtMeas.HipCir < 44 Then JEANSCROTCH = 4.5 / 2
        If udtMeas.HipCir >= 44 And udtMeas.HipCir < 46 Then JEANSCROTCH = 4.75 / 2
        If udtMeas.HipCir >= 46 And udtMeas.HipCir < 48 Then JEANSCROTCH = 5 / 2
        If udtMeas.HipCir >= 48 And udtMeas.HipCir < 50 Then JEANSCROTCH = 5.25 / 2
        If udtMeas.HipCir >= 50 And udtMeas.HipCir < 52 Then JEANSCROTCH = 5.5 / 2
        If udtMeas.HipCir >= 52 And udtMeas.HipCir < 54 Then JEANSCROTCH = 5.75 / 2
        If udtMeas.HipCir >= 54 And udtMeas.HipCir < 56 Then JEANSCROTCH = 6 / 2
        If udtMeas.HipCir >= 56 And udtMeas.HipCir < 58 Then JEANSCROTCH = 6.25 / 2
        If udtMeas.HipCir >= 58 And udtMeas.HipCir < 60 Then JEANSCROTCH = 6.5 / 2
        If udtMeas.HipCir >= 60 And udtMeas.HipCir < 62 Then JEANSCROTCH = 6.75 / 2
        If udtMeas.HipCir >= 62 And udtMeas.HipCir < 64 Then JEANSCROTCH = 7 / 2
        If udtMeas.HipCir >= 64 And udtMeas.HipCir < 66 Then JEANSCROTCH = 7.25 / 2
        If udtMeas.HipCir >= 66 And udtMeas.HipCir < 68 Then JEANSCROTCH = 7.5 / 2
        If udtMeas.HipCir >= 68 And udtMeas.HipCir < 70 Then JEANSCROTCH = 7.75 / 2
        If udtMeas.HipCir >= 70 Then JEANSCROTCH = 4
    End Function
#End Region

    ''' <summary>
    ''' Draws a dart top peaked 0.125 above the midpoint of its two legs, a line from the peak to
    ''' each leg, and the centre line from the peak to DartPt1; the peak comes back in MidDart.
    ''' </summary>
    Friend Sub HistoricTrueFirstFrontDart(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef MidDart As Point2d, ByRef DartPt1 As Point2d)
        Call LocateMid(RDart1, LDart1, MidDart)
        ' Raising the midpoint puts the peak on the side away from the crotch, as the crotch
        ' points lie at lower Y than the waist.
        MidDart.Y = MidDart.Y + 0.125
        Call AddLineBP(MidDart, RDart1)
        Call AddLineBP(MidDart, LDart1)
        Call DrawDartCenter(MidDart, DartPt1)
    End Sub

    ''' <summary>
    ''' Same drawing steps as the first front dart, applied to the second front dart's legs and
    ''' point.
    ''' </summary>
    Friend Sub HistoricTrueSecondFrontDart(ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt2 As Point2d)
        Call LocateMid(RDart2, LDart2, MidDart2)
        MidDart2.Y = MidDart2.Y + 0.125
        Call AddLineBP(MidDart2, RDart2)
        Call AddLineBP(MidDart2, LDart2)
        Call DrawDartCenter(MidDart2, DartPt2)
    End Sub

    ''' <summary>
    ''' Same drawing steps as the front darts, applied to the first back dart; the peak is returned
    ''' in MidDart2.
    ''' </summary>
    Public Sub HistoricTrueFirstBackDart(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt1 As Point2d)
        Call LocateMid(RDart1, LDart1, MidDart2)
        MidDart2.Y = MidDart2.Y + 0.125
        Call AddLineBP(MidDart2, RDart1)
        Call AddLineBP(MidDart2, LDart1)
        Call DrawDartCenter(MidDart2, DartPt1)
    End Sub

    ''' <summary>
    ''' Same drawing steps, applied to the second back dart's legs and point.
    ''' </summary>
    Public Sub HistoricTrueSecondBackDart(ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt2 As Point2d)
        Call LocateMid(RDart2, LDart2, MidDart2)
        MidDart2.Y = MidDart2.Y + 0.125
        Call AddLineBP(MidDart2, RDart2)
        Call AddLineBP(MidDart2, LDart2)
        Call DrawDartCenter(MidDart2, DartPt2)
    End Sub

    ''' <summary>
    ''' Same drawing steps, applied to the third back dart; the peak is returned in MidDart3.
    ''' </summary>
    Friend Sub HistoricTrueThirdBackDart(ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef MidDart3 As Point2d, ByRef DartPt3 As Point2d)
        Call LocateMid(RDart3, LDart3, MidDart3)
        MidDart3.Y = MidDart3.Y + 0.125
        Call AddLineBP(MidDart3, RDart3)
        Call AddLineBP(MidDart3, LDart3)
        Call DrawDartCenter(MidDart3, DartPt3)
    End Sub

End Module
