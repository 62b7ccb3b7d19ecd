' modCalcPantDarts routines of modCalcPantDarts.vb that 004 also compile (linked).

Partial Module modCalcPantDarts

    ''' <summary>
    ''' Computes every reference point and measure of the pant draft in one pass. Results come back
    ''' through the ByRef arguments and also go into shared values such as FHip, BHip, CFront,
    ''' CBack, Sideseam, Crotch, gdFrontHip, gdBackHip and the waist-length values. Every draw and
    ''' calc routine below calls it first, so their points start from a fresh computation of the
    ''' current measurements, settings and style. The front piece has centre front near X = 0 and
    ''' its side seam at negative X; the back piece starts at X = -gdBodyWidth and its side seam
    ''' lies at greater X.
    ''' </summary>
    Friend Sub GetPantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FMidHip As Point2d, ByRef BMidHip As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
ByRef CrotchPt As Point2d, ByRef BCrotchPt As Point2d, ByRef FMidCrotch As Point2d, ByRef BMidCrotch As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double,
ByRef BCrotchExt As Double, ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        ' A LowWaist of zero falls back to the waist circumference. The assignment writes into
        ' udtSetting, so the default stays for later calls, including GetCulottePantDimensions,
        ' which reads LowWaist without this check.
        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir
        Dim CBustBodice As Double
        Dim BBustBodice As Double
        ' The regular pant type takes its quarter measures from GetChest, GetHip and GetWaist.
        ' Every other garment type derives them here from the raw circumferences, ease and
        ' StretchReduction.
        Select Case giGarmentType
            Case GarmentTypes.gtPantNormal
                Call GetChest(CBustBodice, BBustBodice)
                Call GetHip(FHip, BHip)
                Call GetWaist(FWaist, BWaist)
                ' Sideseam takes the shared gdSideseam height, with CFront 0.125 and CBack 0.25
                ' below it; the regular branch further down still places both centre waist points
                ' at gdSideseam.
                Sideseam = gdSideseam
                CFront = Sideseam - 0.125
                CBack = Sideseam - 0.25
            Case Else
                ' Quarter hip with ease, scaled by StretchReduction: HipCir 38, HipEase 2 and a
                ' reduction of 1 give 10 for both front and back before the side-seam shift.
                FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                ' Keeps the low waist below the hip. The cap is written back into udtSetting, so a
                ' LowWaist of 40 with HipCir 38 becomes 37 for this call and later ones.
                If udtSetting.LowWaist > udtMeas.HipCir Then udtSetting.LowWaist = udtMeas.HipCir - 1
                FWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                BWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                ' Only waist styles 3 and 10 widen the waist toward the hip. Fit 2 goes halfway,
                ' so FWaist 7.75 with FHip 10 becomes 8.875. Fit 3 sets the waist equal to the
                ' hip. Those same two styles skip the dart uptake further down.
                Select Case udtStyle.LWaist
                    Case 3, 10
                        Select Case udtStyle.WaistFit
                            Case 2
                                FWaist = FWaist + (FHip - FWaist) / 2
                                BWaist = BWaist + (BHip - BWaist) / 2
                            Case 3
                                FWaist = FHip
                                BWaist = BHip
                        End Select
                End Select
                ' Both branches add SSMove to the front and take it from the back, because
                ' Math.Abs of a negative SSMove equals -SSMove. SSMove 0.5 turns 8 and 8 into 8.5
                ' and 7.5; SSMove -0.5 turns them into 7.5 and 8.5. The front-plus-back total is
                ' unchanged either way.
                If udtSetting.SSMove > 0 Then
                    FWaist = FWaist + udtSetting.SSMove
                    BWaist = BWaist - udtSetting.SSMove
                ElseIf udtSetting.SSMove < 0 Then
                    FWaist = FWaist + udtSetting.SSMove
                    BWaist = BWaist + Math.Abs(udtSetting.SSMove)
                End If
                ' The hip moves by the same SSMove as the waist, so the side seam is shifted by
                ' one amount from waist to hip.
                If udtSetting.SSMove > 0 Then
                    FHip = FHip + udtSetting.SSMove
                    BHip = BHip - udtSetting.SSMove
                ElseIf udtSetting.SSMove < 0 Then
                    FHip = FHip + udtSetting.SSMove
                    BHip = BHip + Math.Abs(udtSetting.SSMove)
                End If
                ' Non-regular types put centre front, centre back and the side seam all at
                ' gdSideseam, so the waist starts level before any drop is applied.
                CFront = gdSideseam
                CBack = gdSideseam
                Sideseam = CFront
        End Select
        ' Published after the side-seam shift, so gdFrontHip and gdBackHip already include SSMove.
        gdFrontHip = FHip
        gdBackHip = BHip
        ' Crotch extension per crotch cut. Cut 1 and unknown cuts use a hip fraction with the back
        ' reduced by 0.75. Cut 2 uses no reduction. Cut 3 takes the front from the JEANSCROTCH hip
        ' table and reduces the back by 1. The user FCrotchExt and BCrotchExt offsets are added in
        ' every case.
        Select Case udtStyle.CrotchCut
            Case 1
                FCrotchExt = FHip * gdFCrotch + udtSetting.FCrotchExt
                BCrotchExt = BHip * gdBCrotch - 0.75 + udtSetting.BCrotchExt
            Case 2
                FCrotchExt = FHip * gdFCrotch + udtSetting.FCrotchExt
                BCrotchExt = BHip * gdBCrotch + udtSetting.BCrotchExt
            Case 3
                FCrotchExt = JEANSCROTCH() + udtSetting.FCrotchExt
                BCrotchExt = BHip * gdBCrotch - 1 + udtSetting.BCrotchExt
            Case Else
                FCrotchExt = FHip * gdFCrotch + udtSetting.FCrotchExt
                BCrotchExt = BHip * gdBCrotch - 0.75 + udtSetting.BCrotchExt
        End Select
        ' Culottes get the cut-1 formula whatever crotch cut the style selected. This happens
        ' before the thigh check, which can still widen both extensions.
        Select Case udtStyleText.LStyle
            Case "Culottes"
                FCrotchExt = FHip * gdFCrotch + udtSetting.FCrotchExt
                BCrotchExt = BHip * gdBCrotch - 0.75 + udtSetting.BCrotchExt
        End Select
        ' The width around the upper leg is both hip quarters plus both crotch extensions. It is
        ' compared next with the thigh circumference plus an allowance.
        Dim ThighPantsShorts As Double = FHip + BHip + (FCrotchExt + BCrotchExt)
        Dim diff As Double
        ' If the width falls short, the shortfall is split evenly between the front and back
        ' extensions; a width at or above the target leaves them alone. Example with cut 2: FHip
        ' 10, BHip 10 and extensions 2 and 3 give 25. Thigh 24 plus 3.5 gives 27.5, so diff is
        ' -2.5 and each extension grows by 1.25, bringing the total to exactly 27.5.
        Select Case udtStyleText.LStyle
            ' Classic Jeans use an allowance of 1.5 whatever the crotch cut.
            Case "Classic Jeans"
                diff = ThighPantsShorts - (gdThighCir + 1.5)
                If ThighPantsShorts < (gdThighCir + 1.5) Then
                    FCrotchExt = FCrotchExt + Math.Abs(diff / 2)
                    BCrotchExt = BCrotchExt + Math.Abs(diff / 2)
                End If
            Case Else
                ' Allowance per crotch cut: 2.5 for cut 1, 3.5 for cut 2 and for unknown cuts, and
                ' 2 for cut 3.
                Select Case udtStyle.CrotchCut
                    Case 1
                        diff = ThighPantsShorts - (gdThighCir + 2.5)
                        If ThighPantsShorts < (gdThighCir + 2.5) Then
                            FCrotchExt = FCrotchExt + Math.Abs(diff / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(diff / 2)
                        End If
                    Case 2
                        diff = ThighPantsShorts - (gdThighCir + 3.5)
                        If ThighPantsShorts < (gdThighCir + 3.5) Then
                            FCrotchExt = FCrotchExt + Math.Abs(diff / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(diff / 2)
                        End If
                    Case 3
                        diff = ThighPantsShorts - (gdThighCir + 2)
                        If ThighPantsShorts < (gdThighCir + 2) Then
                            FCrotchExt = FCrotchExt + Math.Abs(diff / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(diff / 2)
                        End If
                    Case Else
                        diff = ThighPantsShorts - (gdThighCir + 3.5)
                        If ThighPantsShorts < (gdThighCir + 3.5) Then
                            FCrotchExt = FCrotchExt + Math.Abs(diff / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(diff / 2)
                        End If
                End Select
        End Select
        ' Each grain value is half the span from side hip to crotch point on its piece. The front
        ' spans FHip plus FCrotchExt. The back expression reduces to (BHip + BCrotchExt) / 2
        ' because the gdBodyWidth terms cancel.
        FGrain = (FHip + FCrotchExt) / 2
        BGrain = (gdBodyWidth + BCrotchExt - (gdBodyWidth - BHip)) / 2
        ' The hem is split with the back 0.5 wider than the front, while the two still sum to half
        ' the hem circumference. PantHemCir 16 gives 7.75 front and 8.25 back; SSMove then shifts
        ' them as it did the waist and hip.
        FHem = udtSetting.PantHemCir / 2 - 0.25
        BHem = udtSetting.PantHemCir / 2 + 0.25
        If udtSetting.SSMove = 0 Then
        ElseIf udtSetting.SSMove > 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem + Math.Abs(udtSetting.SSMove)
        End If
        ' Waist styles 3 and 10 skip dart uptake, so FDart, BDart and SDart keep whatever values
        ' the caller's variables already held.
        If udtStyle.LWaist <> 3 And udtStyle.LWaist <> 10 Then       '  waist elastic
            Call CalcPantDartUptake(FDart, BDart, SDart)
        End If
        ' The regular type places the waist without dart offsets. The side waists come from
        ' GetFrontSideWaist and GetBackSideWaist, centre front sits at X 0 and centre back at
        ' -gdBodyWidth, all at gdSideseam height. The mid-hip points are half the hip depth down.
        Select Case giGarmentType
            Case GarmentTypes.gtPantNormal
                Call GetFrontSideWaist(CBustBodice, FWaist, FHip, FSideWaist)
                Call GetBackSideWaist(BBustBodice, BWaist, BHip, BSideWaist)
                CfWaistPt.X = 0
                CfWaistPt.Y = gdSideseam
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = gdSideseam
                FSideWaist.Y = gdSideseam
                BSideWaist.Y = gdSideseam
                ' Crotch points sit Crotch below the side waist. The front one is FCrotchExt to
                ' the right of centre front; the back one is BCrotchExt beyond centre back.
                Crotch = gdCrotchDepth + udtSetting.CrotchEase
                CrotchPt.X = FCrotchExt
                CrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                FMidHip.X = 0
                FMidHip.Y = gdSideseam - udtSetting.HipDepth / 2
                BMidHip.X = -gdBodyWidth
                BMidHip.Y = gdSideseam - udtSetting.HipDepth / 2
            Case Else
                ' Other types take the dart intake out at the seams: centre front moves left by
                ' FDart, centre back moves right by BDart, and each side waist comes in by SDart
                ' from the hip line. FHip 10, SDart 0.9 and FDart 0.675 leave a horizontal front
                ' waist span of 8.425.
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

                ' The mid-hip points start on the centre lines one full hip depth down; this
                ' branch relocates them from the hip width further on.
                FMidHip.X = 0
                FMidHip.Y = FSideWaist.Y - udtSetting.HipDepth
                BMidHip.X = CbWaistPt.X
                BMidHip.Y = BSideWaist.Y - udtSetting.HipDepth
        End Select

        ' Side hip points are placed at the full hip width and HipDepth below the side waist, for
        ' both garment branches.
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth
        ' These waist lengths are measured before any drop and stored in shared values.
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)
        ' Waist drops apply only to the source, no-source and lining types. They run before the
        ' waist is measured again below, so the dart correction sees the dropped waist.
        Select Case giGarmentType
            Case GarmentTypes.gtSource, GarmentTypes.gtNoSource, GarmentTypes.gtLining
                If udtSetting.CfDrop <> 0 Then Call Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)     'CF waist drop to match Ss waist drop
                If udtSetting.CbDrop <> 0 Then Call Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)     'CB waist drop to match Ss waist drop
                ' Only the front side seam is tested. If it runs straight up from the hip, both
                ' side waists drop vertically by SsDrop. Otherwise both go through LocatePtArc
                ' with a helper point 0.25 above their own side hip.
                If FSideWaist.X = FSideHip.X Then
                    If udtSetting.SsDrop <> 0 Then
                        FSideWaist.Y = FSideWaist.Y - udtSetting.SsDrop
                        BSideWaist.Y = BSideWaist.Y - udtSetting.SsDrop
                    End If
                Else
                    If udtSetting.SsDrop <> 0 Then
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y + 0.25
                        Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)    'side seam waist drop
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y + 0.25
                        Call LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)   'side seam waist drop
                    End If
                End If
        End Select

        Select Case giGarmentType
            Case GarmentTypes.gtPantNormal
                ' Regular pants get their mid-crotch points from the mid-hip and centre waist
                ' points, with no dart correction and no crotch offsets.
                Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
            Case Else
                ' Measures the drafted waist without its dart openings and compares it with the
                ' target FWaist and BWaist. Any excess is shared among the darts: a front length
                ' of 8.2 against FWaist 7.75 with two darts adds 0.225 to FDart.
                FWaistLen = CalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
                BWaistLen = CalcBackWaistLength(CbWaistPt, BSideWaist, BDart)
                If FWaistLen = FWaist And BWaistLen = BWaist Then
                Else
                    If udtStyle.NumFWaistDarts > 0 Then
                        FDart = FDart + (FWaistLen - FWaist) / udtStyle.NumFWaistDarts
                    Else
                        ' With no front darts, FDart becomes the whole excess and centre front
                        ' moves left by it. With no back darts, the back is left as measured.
                        FDart = FWaistLen - FWaist
                        CfWaistPt.X = CfWaistPt.X - FDart

                    End If
                    If udtStyle.NumBWaistDarts > 0 Then BDart = BDart + (BWaistLen - BWaist) / udtStyle.NumBWaistDarts

                End If


                ' Waist-style overrides after the correction. Styles 3 and 10 put all four waist
                ' points back to the undarted layout at the target waist widths. Style 4 resets
                ' only centre back, style 7 only centre front, and styles 5 and 6 keep the
                ' corrected points.
                Select Case udtStyle.LWaist
                    Case 3, 10
                        CfWaistPt.X = 0
                        CbWaistPt.X = -gdBodyWidth
                        FSideWaist.X = -FWaist
                        BSideWaist.X = -(gdBodyWidth - BWaist)
                    Case 4
                        CbWaistPt.X = -gdBodyWidth
                    Case 7
                        CfWaistPt.X = 0
                    Case 5
                    Case 6
                End Select

                ' The mid-hip points are relocated from the side hip using the hip width. The
                ' mid-crotch points are then derived from them and from the centre waist points.
                Call Locate(FSideHip, FMidHip, FHip, FMidHip)
                Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)

                Call Locate(BSideHip, BMidHip, BHip, BMidHip)
                Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

                ' The user crotch width and height offsets are added to both the mid-hip and
                ' mid-crotch points. The mid-crotch was derived before this shift, so both move by
                ' the same amount.
                FMidHip.X = FMidHip.X + udtSetting.FCrotchWidth
                FMidHip.Y = FMidHip.Y + udtSetting.FCrotchHeight
                BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
                BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight

                FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth
                FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight

                BMidCrotch.X = BMidCrotch.X + udtSetting.BCrotchWidth
                BMidCrotch.Y = BMidCrotch.Y + udtSetting.BCrotchHeight
        End Select

        ' Boyfriend styles straighten the side seam. Each side waist moves to its side hip X, and
        ' the centre waist moves the same distance in the same direction, so the horizontal waist
        ' span is kept. A side waist at -9 with side hip -10 gives a distance of 1, so centre
        ' front goes from -0.7 to -1.7.
        If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then   'boyfriend pants so draft Ss to hip

            Dim FSsDistance As Double = Math.Abs(FSideHip.X - FSideWaist.X)   'front ss removed distance
            Dim BSsDistance As Double = Math.Abs(BSideHip.X - BSideWaist.X)   ' back ss removed distance

            FSideWaist.X = FSideHip.X   'straight front ss to hip
            BSideWaist.X = BSideHip.X   ' straight back ss to hip

            CfWaistPt.X = CfWaistPt.X - FSsDistance
            CbWaistPt.X = CbWaistPt.X + BSsDistance


        End If

    End Sub

    ''' <summary>
    ''' Returns the front waist length without dart openings for the current NumFWaistDarts, and
    ''' assigns the shared LegLength and WaistLen values as it goes. Dart one opens FDartPosition
    ''' left of centre front and is FDart wide. Extra darts are centred one third of the way in from
    ''' either end of the line between that dart's left leg and the side waist. Counts above 3 match
    ''' no case, so the function returns 0.
    ''' </summary>
    Friend Function CalcFrontWaistLength(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FDart As Double) As Double
        Dim Point2d1 As Point2d
        Dim Point2d2 As Point2d
        Dim Point2d3 As Point2d
        Dim Point2d4 As Point2d
        Dim Point2d5 As Point2d
        Dim Point2d6 As Point2d
        Dim Point2d7 As Point2d
        Dim Point2d8 As Point2d
        Dim RightWaistDart1 As Point2d
        Dim LeftWaistDart1 As Point2d
        Dim RightWaistDart2 As Point2d
        Dim LeftWaistDart2 As Point2d

        RightWaistDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        RightWaistDart1.Y = CfWaistPt.Y
        ' LegLength is one third of the distance from the first dart's left leg to the side waist.
        ' Cases 2 and 3 step this far from each end to centre the extra darts.
        LegLength = LINELENGTH(RightWaistDart1, FSideWaist) / 3

        Select Case udtStyle.NumFWaistDarts
            Case 0
                ' With no darts, the length is the straight line from centre front to side waist.
                CalcFrontWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Case 1
                ' One dart: the centre-front segment plus the segment from the dart's left leg to
                ' the side. Centre front at 0, FDartPosition 3, FDart 1 and side at -9 on one
                ' level give 3 + 5 = 8.
                Point2d1.X = CfWaistPt.X - udtSetting.FDartPosition
                Point2d1.Y = CfWaistPt.Y
                Point2d2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                Point2d2.Y = CfWaistPt.Y
                WaistLen1 = LINELENGTH(CfWaistPt, Point2d1)   '  points around the front waist darts
                WaistLen2 = LINELENGTH(Point2d2, FSideWaist)
                CalcFrontWaistLength = WaistLen1 + WaistLen2
            Case 2
                Point2d1.X = CfWaistPt.X - udtSetting.FDartPosition
                Point2d1.Y = CfWaistPt.Y
                Point2d2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                Point2d2.Y = CfWaistPt.Y

                ' The second dart's centre, Point2d5, lies LegLength toward the side. Its legs
                ' Point2d3 and Point2d4 are half FDart either side along the line back to the
                ' first dart, and the waist segments between legs are summed.
                Call Locate(RightWaistDart1, FSideWaist, LegLength, Point2d5)
                Call Locate(Point2d5, RightWaistDart1, FDart / 2, Point2d3)
                Call Locate(Point2d5, RightWaistDart1, -(FDart / 2), Point2d4)
                WaistLen1 = LINELENGTH(CfWaistPt, Point2d1)   '  points around the front waist darts
                WaistLen2 = LINELENGTH(Point2d2, Point2d3)
                WaistLen3 = LINELENGTH(Point2d4, FSideWaist)
                CalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                Point2d1.X = CfWaistPt.X - udtSetting.FDartPosition
                Point2d1.Y = CfWaistPt.Y
                Point2d2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                Point2d2.Y = CfWaistPt.Y

                Call Locate(RightWaistDart1, FSideWaist, LegLength, Point2d5)
                Call Locate(Point2d5, RightWaistDart1, FDart / 2, Point2d3)
                Call Locate(Point2d5, RightWaistDart1, -(FDart / 2), Point2d4)

                ' The third dart is centred LegLength in from the side waist, with legs Point2d7
                ' and Point2d8, so the waist has four segments.
                Call Locate(FSideWaist, RightWaistDart1, LegLength, Point2d6)
                Call Locate(Point2d6, RightWaistDart1, FDart / 2, Point2d7)
                Call Locate(Point2d6, RightWaistDart1, -(FDart / 2), Point2d8)

                WaistLen1 = LINELENGTH(CfWaistPt, Point2d1)  '  points around the front waist darts
                WaistLen2 = LINELENGTH(Point2d2, Point2d3)
                WaistLen3 = LINELENGTH(Point2d4, Point2d7)
                WaistLen4 = LINELENGTH(Point2d8, FSideWaist)
                CalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select
    End Function

    ''' <summary>
    ''' Back counterpart of CalcFrontWaistLength, working toward positive X from centre back. A dart
    ''' count of 0 has no case here, so a back without darts returns 0. The second and third darts
    ''' use the same one-third spacing as the front.
    ''' </summary>
    Friend Function CalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double
        Dim Point2d1 As Point2d
        Dim Point2d2 As Point2d
        Dim Point2d3 As Point2d
        Dim Point2d4 As Point2d
        Dim Point2d5 As Point2d
        Dim Point2d6 As Point2d
        Dim Point2d7 As Point2d
        Dim Point2d8 As Point2d
        Dim LeftWaistDart1 As Point2d


        ' LeftWaistDart1 is the dart's far leg, BDartPosition plus BDart from centre back; the
        ' one-third spacing is measured from it to the side waist.
        LeftWaistDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        LeftWaistDart1.Y = CbWaistPt.Y

        LegLength = LINELENGTH(LeftWaistDart1, BSideWaist) / 3
        Dim LegLen1 As Double
        Dim LegLen2 As Double

        Select Case udtStyle.NumBWaistDarts
            Case 1
                Point2d2.X = CbWaistPt.X + udtSetting.BDartPosition
                Point2d2.Y = CbWaistPt.Y
                Point2d1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                Point2d1.Y = CbWaistPt.Y
                ' One dart: centre back to the near leg, plus the far leg to the side waist.
                WaistLen1 = LINELENGTH(CbWaistPt, Point2d2)   '  points around the back waist darts
                WaistLen2 = LINELENGTH(Point2d1, BSideWaist)
                CalcBackWaistLength = WaistLen1 + WaistLen2
            Case 2
                Call Locate(LeftWaistDart1, BSideWaist, LegLength, Point2d5)
                Call Locate(Point2d5, LeftWaistDart1, -(BDart / 2), Point2d3)
                Call Locate(Point2d5, LeftWaistDart1, BDart / 2, Point2d4)

                ' Point2d7 is a dart point LBDartLength below the centre-back waist, at the dart
                ' centre's X. Point2d3 is then moved along the line to Point2d7 by the difference
                ' between the two leg lengths before its segment is measured.
                Point2d7.X = Point2d5.X
                Point2d7.Y = CbWaistPt.Y - udtSetting.LBDartLength
                LegLen1 = LINELENGTH(Point2d3, Point2d7)
                LegLen2 = LINELENGTH(Point2d4, Point2d7)
                LegLen1 = LegLen2 - LegLen1
                Call Locate(Point2d3, Point2d7, -LegLen1, Point2d3)

                Point2d2.X = CbWaistPt.X + udtSetting.BDartPosition
                Point2d2.Y = CbWaistPt.Y
                Point2d1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                Point2d1.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, Point2d2)   '  points around the back waist darts
                WaistLen2 = LINELENGTH(Point2d1, Point2d4)
                WaistLen3 = LINELENGTH(Point2d3, BSideWaist)
                CalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                Call Locate(LeftWaistDart1, BSideWaist, LegLength, Point2d5)
                Call Locate(Point2d5, LeftWaistDart1, -(BDart / 2), Point2d3)
                Call Locate(Point2d5, LeftWaistDart1, BDart / 2, Point2d4)

                Point2d7.X = Point2d5.X
                Point2d7.Y = CbWaistPt.Y - udtSetting.LBDartLength
                LegLen1 = LINELENGTH(Point2d3, Point2d7)
                LegLen2 = LINELENGTH(Point2d4, Point2d7)
                LegLen1 = LegLen2 - LegLen1
                Call Locate(Point2d3, Point2d7, -LegLen1, Point2d3)

                ' The third dart's centre, Point2d6, is LegLength in from the side waist. Point2d7
                ' is reused here for one of its legs after serving as the second dart point.
                Call Locate(BSideWaist, LeftWaistDart1, LegLength, Point2d6)
                Call Locate(Point2d6, BSideWaist, -(BDart / 2), Point2d8)
                Call Locate(Point2d6, BSideWaist, BDart / 2, Point2d7)

                Point2d2.X = CbWaistPt.X + udtSetting.BDartPosition
                Point2d2.Y = CbWaistPt.Y

                Point2d1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                Point2d1.Y = CbWaistPt.Y

                WaistLen1 = LINELENGTH(CbWaistPt, Point2d2)   '  points around the back waist darts
                WaistLen2 = LINELENGTH(Point2d1, Point2d4)
                WaistLen3 = LINELENGTH(Point2d3, Point2d8)
                WaistLen4 = LINELENGTH(Point2d7, BSideWaist)
                CalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select
    End Function

    ''' <summary>
    ''' Culotte variant of the dimension pass. It takes quarter waist and hip from LowWaist and
    ''' HipCir without stretch reduction and without the low-waist default or cap, and uses a fixed
    ''' cut-1 crotch formula with no thigh check. It writes the same shared values (FHip, BHip,
    ''' CFront, CBack, Sideseam, Crotch and the waist lengths) as GetPantDimensions.
    ''' </summary>
    Friend Sub GetCulottePantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d,
                                        ByRef BSideHip As Point2d, ByRef CrotchPt As Point2d, ByRef BCrotchPt As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double,
                                        ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, ByRef BCrotchExt As Double, ByRef FDart As Double,
                                        ByRef BDart As Double, ByRef SDart As Double)
        ' LowWaist 30 with WaistEase 2 gives 8 per quarter before SSMove shifts the front against
        ' the back.
        FWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4
        BWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4
        If udtSetting.SSMove = 0 Then
        ElseIf udtSetting.SSMove > 0 Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist + Math.Abs(udtSetting.SSMove)
        End If

        ' Hip quarters get the same SSMove shift as the waist, so the front-plus-back total stays
        ' at half the eased hip.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        If udtSetting.SSMove = 0 Then
        ElseIf udtSetting.SSMove > 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip + Math.Abs(udtSetting.SSMove)
        End If

        CFront = gdSideseam
        CBack = gdSideseam
        Sideseam = CFront

        ' This is the same front and back extension as crotch cut 1 in GetPantDimensions; the
        ' grain and hem follow it exactly as there.
        FCrotchExt = FHip * gdFCrotch + udtSetting.FCrotchExt
        BCrotchExt = BHip * gdBCrotch - 0.75 + udtSetting.BCrotchExt
        FGrain = (FHip + FCrotchExt) / 2
        BGrain = (gdBodyWidth + BCrotchExt - (gdBodyWidth - BHip)) / 2
        FHem = udtSetting.PantHemCir / 2 - 0.25
        BHem = udtSetting.PantHemCir / 2 + 0.25
        If udtSetting.SSMove = 0 Then
        ElseIf udtSetting.SSMove > 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem + Math.Abs(udtSetting.SSMove)
        End If

        ' Dart uptake runs here regardless of waist style, unlike the main dimension pass.
        Call CalcPantDartUptake(FDart, BDart, SDart)

        '=============================

        CfWaistPt.X = 0   'Cf waist point
        CfWaistPt.Y = CFront

        CbWaistPt.X = -gdBodyWidth 'Cb waist point
        CbWaistPt.Y = CBack

        ' The side waists come in by SDart from the hip line while the centre points stay on their
        ' centre lines, so the side dart carries all the seam intake on this layout.
        FSideWaist.X = -(FHip - SDart)    'front sideseam waist point
        FSideWaist.Y = Sideseam
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))  'back sideseam point
        BSideWaist.Y = Sideseam

        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        ' The crotch points here use half the hip quarter less 0.75 plus the user offset, not the
        ' FCrotchExt computed above. FHip 10 with no offset puts the front crotch at X 4.25.
        CrotchPt.X = FHip / 2 - 0.75 + udtSetting.FCrotchExt
        CrotchPt.Y = FSideWaist.Y - Crotch
        BCrotchPt.X = -(gdBodyWidth + (BHip / 2 - 0.75) + udtSetting.BCrotchExt)
        BCrotchPt.Y = BSideWaist.Y - Crotch

        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)
        ' Only positive drops are applied here, and each Locate writes its result back into the
        ' waist point it moves.
        If udtSetting.CfDrop > 0 Then Call Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)     'CF waist drop to which side seam waist is dropped
        If udtSetting.CbDrop > 0 Then Call Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)     'CB waist drop to which side seam waist is dropped
        If udtSetting.SsDrop > 0 Then
            Call Locate(FSideWaist, FSideHip, udtSetting.SsDrop, FSideWaist)    'side seam waist drop
            Call Locate(BSideWaist, BSideHip, udtSetting.SsDrop, BSideWaist)   'side seam waist drop
        End If

        FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLen = LINELENGTH(CbWaistPt, BSideWaist)
        If FWaistLen = FWaistLenBefore And BWaistLen = BWaistLenBefore Then
        Else
            Call CalcPantDartUptake(FDart, BDart, SDart)
        End If
    End Sub

    ''' <summary>
    ''' Splits the half-body difference between hip and waist, both with ease, into front darts,
    ''' back darts and side darts. The shares are 30/30/40 percent, or 40/20/40 when SSMove is
    ''' negative and 20/40/40 when it is positive. Each dart share is divided by its dart count plus
    ''' one, the side share by 2, and all are rounded to three decimals.
    ''' </summary>
    Friend Sub CalcPantDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim WaistDartTotal As Double
        Select Case giGarmentType
            Case GarmentTypes.gtPantNormal
                ' The regular type measures from the true waist; other types measure from
                ' LowWaist, which GetPantDimensions may already have defaulted or capped. HipCir
                ' 38, HipEase 2, WaistCir 30 and WaistEase 1 give 20 - 15.5 = 4.5.
                WaistDartTotal = (udtMeas.HipCir + udtSetting.HipEase) / 2 - (udtMeas.WaistCir + udtSetting.WaistEase) / 2
            Case Else
                WaistDartTotal = (udtMeas.HipCir + udtSetting.HipEase) / 2 - (udtSetting.LowWaist + udtSetting.WaistEase) / 2
        End Select

        Dim FWDartUptake As Double
        Dim BWDartUptake As Double
        Dim SDartUptake As Double

        ' The shares always sum to 1.0, so SSMove only moves intake between front and back; the
        ' side share stays at 40 percent.
        If udtSetting.SSMove = 0 Then
            FWDartUptake = 0.3
            BWDartUptake = 0.3
            SDartUptake = 0.4
        ElseIf udtSetting.SSMove < 0 Then
            FWDartUptake = 0.4
            BWDartUptake = 0.2
            SDartUptake = 0.4
        ElseIf udtSetting.SSMove > 0 Then
            FWDartUptake = 0.2
            BWDartUptake = 0.4
            SDartUptake = 0.4
        End If

        ' With 4.5 total and SSMove 0, one front dart gets 4.5 * 0.3 / 2 = 0.675. A dart count of
        ' zero leaves FDart or BDart untouched, so the caller's earlier value carries through.
        If udtStyle.NumFWaistDarts > 0 Then FDart = Math.Round(WaistDartTotal * FWDartUptake / (udtStyle.NumFWaistDarts + 1), 3)    'front waist darts
        If udtStyle.NumBWaistDarts > 0 Then BDart = Math.Round(WaistDartTotal * BWDartUptake / (udtStyle.NumBWaistDarts + 1), 3)    'back waist darts

        ' SDart is set on every call: 4.5 * 0.4 / 2 = 0.9 in the example above.
        SDart = Math.Round(WaistDartTotal * SDartUptake / 2, 3)     ' sideseam darts

    End Sub

    ''' <summary>
    ''' Recomputes the draft, then draws the front waist with one dart: a waist line from centre
    ''' front to the dart's right leg, both legs to the apex, and a waist line from the left leg to
    ''' the side. It sets gdFWaistLength. For waist styles 5 and 11 it builds a band below the waist
    ''' instead of truing the dart. The FSideWaist argument is passed into GetPantDimensions, so the
    ''' caller's point receives the recomputed side waist.
    ''' </summary>
    Friend Sub DrawOneFrontPantDart(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                               FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition                                               'dart position
        RDart1.Y = CfWaistPt.Y
        ' The apex sits LFDartLength below the waist, midway between the legs.
        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)     ' the dart point below waist line
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)       ' left point of the waist dart
        LDart1.Y = CfWaistPt.Y

        ' Waist styles 5 and 11 send the waist segments through DrawMarkings instead of AddLineBP.
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CfWaistPt, RDart1)
        Else
            Call AddLineBP(CfWaistPt, RDart1)
        End If

        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)

        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(DartPt1, LDart1)

        Dim dpP0 As Point2d
        Dim MidDart As Point2d
        ' Wrap Pants widen the front by half a hip quarter taken from GetHip, pushing the side hip
        ' further left and lining the side waist up with it. This runs after the dart is drawn but
        ' before the side waist segment and the length sum.
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                FSideHip.X = -(Math.Abs(FSideHip.X) + FHip / 2)
                FSideWaist.X = FSideHip.X
        End Select

        dpP0.X = FSideWaist.X + 0.25
        dpP0.Y = FSideWaist.Y - 0.05

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart1, FSideWaist)
        Else
            Call AddLineBP(LDart1, FSideWaist)
        End If

        ' The waist length sums the segments on either side of the dart and leaves out the dart
        ' opening.
        gdFWaistLength = WaistLen1 + LINELENGTH(LDart1, FSideWaist)

        ' Style 5 builds a band 2.5 deep. For boyfriend styles the side point drops straight
        ' toward the hip; otherwise it goes along LocatePtArc through a point 0.25 above the hip.
        If udtStyle.LWaist = 5 Then
            If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then   'boyfriend pants so no side seam waist drop
                Call Locate(FSideWaist, FSideHip, 2.5, LeftBot)
            Else
                dpP0.X = FSideHip.X
                dpP0.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP0, FSideHip, 2.5, LeftBot)
            End If

            ' The centre point drops toward mid-hip and is then levelled to the side point's
            ' height before the band is drawn.
            Call Locate(CfWaistPt, FMidHip, 2.5, RightBot)
            RightBot.Y = LeftBot.Y
            Call DrawPantsFrontHighWaist(RDart1, LDart1, CfWaistPt, RightBot, FSideWaist, LeftBot)
        End If

        ' Style 11 repeats the band construction with WaistbandWidth as the depth and passes all
        ' dart legs to DrawPantsFrontFacedWaist.
        If udtStyle.LWaist = 11 Then
            If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then   'boyfriend pants so no side seam waist drop
                Call Locate(FSideWaist, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            Else
                dpP0.X = FSideHip.X
                dpP0.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            End If
            RightBot.Y = LeftBot.Y

            Call Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
            Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)

        End If

        ' The closing peak over the dart is drawn only when no band was built.
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then Call TrueFirstFrontDart(RDart1, LDart1, MidDart, DartPt1)

    End Sub

    ''' <summary>
    ''' Two-dart front. The first dart is placed as in the one-dart routine. The second is centred
    ''' halfway between the first dart's centre line and the side waist, with its apex 0.25 shorter.
    ''' gdFWaistLength sums the three waist segments between and beside the darts.
    ''' </summary>
    Friend Sub DrawTwoFrontPantDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d,
                                       ByRef DartPt2 As Point2d)
        Dim Point2d1 As Point2d
        Dim Point2d2 As Point2d
        Dim Point2d3 As Point2d
        Dim Point2d4 As Point2d
        Dim Point2d5 As Point2d

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist,
                               BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition                       'dart position
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)     ' the dart point below waist line
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)       ' left point of the waist dart
        LDart1.Y = CfWaistPt.Y

        ' Point2d1 is the first dart's centre on the waist level. Point2d5, midway to the side,
        ' becomes the second dart's centre, with legs half FDart either side along the line back
        ' toward LDart1.
        Point2d1.X = DartPt1.X    ' drop down to waistline
        Point2d1.Y = LDart1.Y
        Call LocateMid(Point2d1, FSideWaist, Point2d5)
        Call Locate(Point2d5, LDart1, FDart / 2, RDart2)
        Call Locate(Point2d5, LDart1, -(FDart / 2), LDart2)
        ' The apex is first placed LFDartLength - 0.25 along that line, then passed through LinePt
        ' about Point2d5 with the same length and angle -gdRAngle.
        Call Locate(Point2d5, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        Call LinePt(Point2d5, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CfWaistPt, RDart1)
        Else
            Call AddLineBP(CfWaistPt, RDart1)
        End If

        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)

        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(DartPt1, LDart1)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart1, RDart2)
        Else
            Call AddLineBP(LDart1, RDart2)
        End If
        ' The middle waist segment runs from the first dart's left leg to the second dart's right
        ' leg.
        WaistLen2 = LINELENGTH(LDart1, RDart2)

        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)

        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                FSideHip.X = -(Math.Abs(FSideHip.X) + FHip / 2)
                FSideWaist.X = FSideHip.X
        End Select

        Point2d1.X = FSideWaist.X + 0.25
        Point2d1.Y = FSideWaist.Y - 0.05

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart2, FSideWaist)
        Else
            Call AddLineBP(LDart2, FSideWaist)
        End If

        ' The sum leaves out both dart openings.
        gdFWaistLength = WaistLen1 + WaistLen2 + LINELENGTH(LDart2, FSideWaist)

        ' Only style 11 builds a faced band in this routine; style 5 just draws marked waist
        ' lines.
        If udtStyle.LWaist = 11 Then
            Point2d1.X = FSideHip.X
            Point2d1.Y = FSideHip.Y + 0.25
            Call LocatePtArc(FSideWaist, Point2d1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            Call Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
            Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
        End If

        ' Point2d5 is passed as the scratch midpoint to both truing calls, and each call
        ' overwrites it.
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            Call TrueFirstFrontDart(RDart1, LDart1, Point2d5, DartPt1)
            Call TrueSecondFrontDart(RDart2, LDart2, Point2d5, DartPt2)
        End If

    End Sub

    ''' <summary>
    ''' Three-dart front. Darts two and three are centred one third and two thirds of the way from
    ''' the first dart's centre to the side waist, with apexes 0.25 and 0.5 shorter than
    ''' LFDartLength. gdFWaistLength sums the four waist segments.
    ''' </summary>
    Friend Sub DrawThreeFrontPantDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d,
                                       ByRef DartPt2 As Point2d, ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef DartPt3 As Point2d)
        Dim Point2d1 As Point2d
        Dim Point2d2 As Point2d
        Dim Point2d3 As Point2d
        Dim Point2d4 As Point2d
        Dim Point2d5 As Point2d
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain,
                               BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition                       'dart position
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)     ' the dart point below waist line
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)       ' left point of the waist dart
        LDart1.Y = CfWaistPt.Y

        Point2d1.X = DartPt1.X    ' drop down to waistline
        Point2d1.Y = LDart1.Y
        ' The local LegLength is the full distance; Point2d2 is placed one third of it from the
        ' first dart's centre, and Point2d3 another third beyond that.
        Dim LegLength As Double = LINELENGTH(Point2d1, FSideWaist)
        Call Locate(Point2d1, FSideWaist, LegLength / 3, Point2d2)
        Call Locate(Point2d2, LDart1, FDart / 2, RDart2)
        Call Locate(Point2d2, LDart1, -(FDart / 2), LDart2)
        Call Locate(Point2d2, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        Call LinePt(Point2d2, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)

        Call Locate(Point2d2, FSideWaist, LegLength / 3, Point2d3)
        ' The third dart's legs are laid along the line from its centre back toward LDart2.
        Call Locate(Point2d3, LDart2, FDart / 2, RDart3)
        Call Locate(Point2d3, LDart2, -(FDart / 2), LDart3)
        Call Locate(Point2d3, LDart2, udtSetting.LFDartLength - 0.5, DartPt3)
        Call LinePt(Point2d3, DartPt3, udtSetting.LFDartLength - 0.5, -gdRAngle, DartPt3)
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CfWaistPt, RDart1)
        Else
            Call AddLineBP(CfWaistPt, RDart1)
        End If
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)

        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(DartPt1, LDart1)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart1, RDart2)
        Else
            Call AddLineBP(LDart1, RDart2)
        End If
        WaistLen2 = LINELENGTH(LDart1, RDart2)
        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart2, RDart3)
        Else
            Call AddLineBP(LDart2, RDart3)
        End If
        WaistLen3 = LINELENGTH(LDart2, RDart3)
        Call DrawDartLeg(RDart3, DartPt3)
        Call DrawDartLeg(LDart3, DartPt3)
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                FSideHip.X = -(Math.Abs(FSideHip.X) + FHip / 2)
                FSideWaist.X = FSideHip.X
        End Select
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart3, FSideWaist)
        Else
            Call AddLineBP(LDart3, FSideWaist)
        End If

        ' The sum leaves out all three dart openings.
        gdFWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + LINELENGTH(LDart3, FSideWaist)

        ' Style 11 builds a faced band from the side hip arc and the centre-front drop, then
        ' passes all six dart legs to DrawPantsFrontFacedWaist.
        If udtStyle.LWaist = 11 Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            Call Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)

            Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
        End If
        ' Point2d2 is overwritten by the first truing call before the second reuses it; Point2d3
        ' serves only the third dart.
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            Call TrueFirstFrontDart(RDart1, LDart1, Point2d2, DartPt1)
            Call TrueSecondFrontDart(RDart2, LDart2, Point2d2, DartPt2)
            Call TrueSecondFrontDart(RDart3, LDart3, Point2d3, DartPt3)
        End If
    End Sub

    ''' <summary>
    ''' Elastic front. FDart is halved before any point is placed. A second dart is located from a
    ''' fold point at X -(FDartPosition + FDart), one third of the way to the side, and its points
    ''' are returned to the caller. Only the first dart and its two waist segments are drawn and
    ''' trued here.
    ''' </summary>
    Friend Sub DrawElasticFrontPantDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d,
                                         ByRef DartPt2 As Point2d)
        Dim Point2d1 As Point2d
        Dim Point2d2 As Point2d
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain,
                               BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        ' Halving writes into the FDart variable that GetPantDimensions just filled, so later
        ' readers of it see half the computed dart.
        FDart = FDart / 2
        Point2d1.X = -(udtSetting.FDartPosition + FDart)                'fold line
        Point2d1.Y = CfWaistPt.Y
        Dim LegLength As Double = LINELENGTH(Point2d1, FSideWaist)
        LegLength = LegLength / 3
        Call Locate(Point2d1, FSideWaist, LegLength, Point2d2)
        Call Locate(Point2d2, Point2d1, FDart / 2, RDart2)
        Call Locate(Point2d2, Point2d1, -(FDart / 2), LDart2)
        Call Locate(Point2d2, Point2d1, udtSetting.LFDartLength, DartPt2)
        Call LinePt(Point2d2, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition                       'dart position
        RDart1.Y = CfWaistPt.Y
        ' The first dart's points are measured from RDart1, so with the halved FDart the apex is a
        ' quarter of the full dart left of the right leg.
        DartPt1.X = RDart1.X - FDart / 2     ' the dart point below waist line
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = RDart1.X - FDart       ' left point of the waist dart
        LDart1.Y = CfWaistPt.Y

        Call AddLineBP(CfWaistPt, RDart1)
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)

        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(DartPt1, LDart1)

        ' The second waist segment runs from the side waist to the first dart's left leg, and
        ' gdFWaistLength is the two segments together.
        Call AddLineBP(FSideWaist, LDart1)
        WaistLen2 = LINELENGTH(FSideWaist, LDart1)

        gdFWaistLength = WaistLen1 + WaistLen2

        Call TrueFirstFrontDart(RDart1, LDart1, Point2d2, DartPt1)

    End Sub

    '============================================ Draw back darts=================================================================
    Friend Sub DrawElasticPantBackDarts(ByRef BSideWaist As Point2d)

        ' Back drawing goes to layer 112 in colLBack before anything is added.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                               FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' The back dart is halved as the front one is in the elastic routine. The one-third point
        ' and the second dart legs are computed, but only one back dart and its two waist segments
        ' are drawn.
        BDart = BDart / 2
        Dim RightBackDart1 As Point2d
        Dim LeftBackDart1 As Point2d
        Dim RightBackDart2 As Point2d
        Dim LeftBackDart2 As Point2d
        Dim Point2d As Point2d
        Dim MarkPtLd As Point2d
        Dim MarkPtRd As Point2d
        Dim Point2d1 As Point2d
        Dim Point2d2 As Point2d
        Dim DartPt As Point2d
        Dim LegLen1 As Double
        Dim LegLen2 As Double
        '===========BACK=======================
        LeftBackDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)     'left point of the waist back dart
        LeftBackDart1.Y = CbWaistPt.Y
        Dim BLegLength As Double = LINELENGTH(LeftBackDart1, BSideWaist)
        BLegLength = BLegLength / 3
        Call Locate(LeftBackDart1, BSideWaist, BLegLength, Point2d)
        Call Locate(Point2d, LeftBackDart1, -(BDart / 2), LeftBackDart2)
        Call Locate(Point2d, LeftBackDart1, BDart / 2, RightBackDart2)
        DartPt.X = Point2d.X
        DartPt.Y = CbWaistPt.Y - udtSetting.LBDartLength
        'definition points for the back darts
        Point2d2.X = CbWaistPt.X + udtSetting.BDartPosition        'dart postion
        Point2d2.Y = CbWaistPt.Y
        MarkPtRd.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)       'front dart
        MarkPtRd.Y = CbWaistPt.Y - udtSetting.LBDartLength

        Point2d1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)             ' right point of the waist dart
        Point2d1.Y = CbWaistPt.Y
        LegLen1 = LINELENGTH(LeftBackDart2, DartPt)
        LegLen2 = LINELENGTH(RightBackDart2, DartPt)
        LegLen1 = LegLen2 - LegLen1
        ' LeftBackDart2 is moved along the line to DartPt by the difference between the two leg
        ' lengths.
        Call Locate(LeftBackDart2, DartPt, -LegLen1, LeftBackDart2)

        Dim WaistPt As Point2d
        WaistPt.X = CbWaistPt.X + udtSetting.BDartPosition       'dart position
        WaistPt.Y = CbWaistPt.Y
        ' The waist runs from centre back to the dart position, then from the dart's far leg
        ' (Point2d1) to the side, and gdBWaistLength sums the two.
        Call AddLineBP(CbWaistPt, WaistPt)
        WaistLen1 = LINELENGTH(CbWaistPt, WaistPt)

        Call DrawDartLeg(Point2d2, MarkPtRd)
        Call DrawDartLeg(Point2d1, MarkPtRd)
        Call AddLineBP(Point2d1, BSideWaist)
        WaistLen2 = LINELENGTH(Point2d1, BSideWaist)
        gdBWaistLength = WaistLen1 + WaistLen2
        ' Point2d is passed as the truing call's scratch midpoint and is overwritten there.
        Call TrueFirstBackDart(Point2d1, Point2d2, Point2d, MarkPtRd)

    End Sub

    ''' <summary>
    ''' Wild-cut back with one dart. Points are built as in the plain routine. Then centre back, the
    ''' dart legs, the apex and the side waist are each passed through LinePt about BSideHip, at
    ''' their own distance from it and with angle -DEG2RAD(gdWildCutAngle). CbWaistPt and BSideWaist
    ''' are arguments, so the caller receives the turned points.
    ''' </summary>
    Friend Sub DrawWildCutElasticPantBackDarts(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                               FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        Dim RightBackDart1 As Point2d
        Dim LeftBackDart1 As Point2d
        Dim RightBackDart2 As Point2d
        Dim LeftBackDart2 As Point2d
        Dim Point2d As Point2d
        Dim MarkPtRd As Point2d
        Dim Point2d1 As Point2d
        Dim Point2d2 As Point2d
        Dim distance As Double
        '===========BACK=======================
        LeftBackDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)     'left point of the waist back dart
        LeftBackDart1.Y = CbWaistPt.Y
        distance = LINELENGTH(LeftBackDart1, BSideWaist)
        distance = distance / 3
        Call Locate(LeftBackDart1, BSideWaist, distance, Point2d)

        'definition points for the back darts
        Point2d2.X = CbWaistPt.X + udtSetting.BDartPosition        'dart postion
        Point2d2.Y = CbWaistPt.Y
        MarkPtRd.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)       'front dart
        MarkPtRd.Y = CbWaistPt.Y - udtSetting.LBDartLength

        Point2d1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)             ' right point of the waist dart
        Point2d1.Y = CbWaistPt.Y

        dAngle = DEG2RAD(gdWildCutAngle)
        Point2d.X = CbWaistPt.X + udtSetting.BDartPosition
        Point2d.Y = CbWaistPt.Y
        Dim distance1 As Double
        distance1 = LINELENGTH(BSideHip, Point2d)
        ' CbDartPt is the turned copy of the dart position and becomes the end of the first waist
        ' segment.
        Call LinePt(BSideHip, Point2d, distance1, -dAngle, CbDartPt)
        distance1 = LINELENGTH(BSideHip, CbWaistPt)
        Call LinePt(BSideHip, CbWaistPt, distance1, -dAngle, CbWaistPt)
        distance1 = LINELENGTH(BSideHip, Point2d2)
        Call LinePt(BSideHip, Point2d2, distance1, -dAngle, Point2d2)
        distance1 = LINELENGTH(BSideHip, Point2d1)
        Call LinePt(BSideHip, Point2d1, distance1, -dAngle, Point2d1)
        distance1 = LINELENGTH(BSideHip, MarkPtRd)
        Call LinePt(BSideHip, MarkPtRd, distance1, -dAngle, MarkPtRd)
        distance1 = LINELENGTH(BSideHip, BSideWaist)
        Call LinePt(BSideHip, BSideWaist, distance1, -dAngle, BSideWaist)
        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)
        Call DrawDartLeg(Point2d2, MarkPtRd)
        Call DrawDartLeg(Point2d1, MarkPtRd)
        Call AddLineBP(Point2d1, BSideWaist)
        WaistLen2 = LINELENGTH(Point2d1, BSideWaist)
        ' The waist length is measured on the turned points, centre back to CbDartPt and far leg
        ' to side.
        gdBWaistLength = WaistLen1 + WaistLen2
        Call TrueFirstBackDart(Point2d1, Point2d2, Point2d, MarkPtRd)
    End Sub

    ''' <summary>
    ''' One-dart back. The dart's near leg is BDartPosition from centre back, the far leg BDart
    ''' further, and the apex LBDartLength down at its centre. Waist segments run from centre back
    ''' to the dart and from the far leg to the side. Styles 5 and 11 build bands as the one-dart
    ''' front routine does.
    ''' </summary>
    Friend Sub DrawOneBackPantDart()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                               FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        ' MidDart, one third of the way from the dart's far leg to the side, serves only as
        ' scratch for the truing call, which overwrites it.
        CenterWaist.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)       'center of back waist dart
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Dim MidDart As Point2d
        Call Locate(CenterWaist, BSideWaist, LegLength, MidDart)     'drop to waist line

        Dim RightBackDart1 As Point2d
        Dim LeftBackDart1 As Point2d
        Dim MarkPtRd As Point2d
        LeftBackDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LeftBackDart1.Y = CbWaistPt.Y
        MarkPtRd.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)       'front dart
        MarkPtRd.Y = CbWaistPt.Y - udtSetting.LBDartLength          'below the waistline
        RightBackDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RightBackDart1.Y = CbWaistPt.Y

        dpP1.X = CbWaistPt.X + udtSetting.BDartPosition    ' locate new waist point
        dpP1.Y = CbWaistPt.Y
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CbWaistPt, dpP1)
        Else
            Call AddLineBP(CbWaistPt, dpP1)
        End If
        WaistLen1 = LINELENGTH(CbWaistPt, dpP1)

        Call DrawDartLeg(LeftBackDart1, MarkPtRd)
        Call DrawDartLeg(RightBackDart1, MarkPtRd)

        ' Wrap Pants move the back side hip toward greater X by half a back hip quarter and align
        ' the side waist with it, after the dart is drawn.
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(RightBackDart1, BSideWaist)
        Else
            Call AddLineBP(RightBackDart1, BSideWaist)
        End If
        WaistLen2 = LINELENGTH(RightBackDart1, BSideWaist)
        gdBWaistLength = WaistLen1 + WaistLen2

        ' Style 5 mirrors the front band: a 2.5-deep drop at the side (straight for boyfriend
        ' styles, arc otherwise) and toward mid-hip at centre back.
        If udtStyle.LWaist = 5 Then
            If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then   'boyfriend pants so no side seam waist drop
                Call Locate(BSideWaist, BSideHip, 2.5, RightBot)
            Else
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Call LocatePtArc(BSideWaist, dpP1, BSideHip, 2.5, RightBot)
            End If
            Call Locate(CbWaistPt, BMidHip, 2.5, LeftBot)
            Call DrawPantsBackHighWaist(RightBackDart1, LeftBackDart1, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        ' Style 11 uses WaistbandWidth and passes the shared RDart2, LDart2, RDart3 and LDart3
        ' points to DrawPantsBackFacedWaist along with this dart's legs.
        If udtStyle.LWaist = 11 Then
            If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then   'boyfriend pants so no side seam waist drop
                Call Locate(BSideWaist, BSideHip, udtSetting.WaistbandWidth, RightBot)
            Else
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, RightBot)
            End If
            Call Locate(CbWaistPt, BMidHip, udtSetting.WaistbandWidth, LeftBot)
            Call DrawPantsBackFacedWaist(RightBackDart1, LeftBackDart1, RDart2, LDart2, RDart3, LDart3, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then Call TrueFirstBackDart(RightBackDart1, LeftBackDart1, MidDart, MarkPtRd)
    End Sub

    ''' <summary>
    ''' Wild-cut version of the one-dart back. Every drawn point is passed through LinePt about
    ''' BSideHip with angle -DEG2RAD(gdWildCutAngle) before drawing. The Wrap Pants adjustment runs
    ''' after that step. CbWaistPt and BSideWaist return the turned points to the caller.
    ''' </summary>
    Friend Sub DrawWildCutOneBackPantDart(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                               FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Dim Point2d As Point2d
        Dim RightBackDart1 As Point2d
        Dim LeftBackDart1 As Point2d
        Dim RightBackDart2 As Point2d
        Dim LeftBackDart2 As Point2d
        Dim Point2d2 As Point2d
        Dim MarkPtRd As Point2d
        Dim Point2d1 As Point2d
        Dim distance As Double
        Dim Point2d3 As Point2d

        ' Point2d is the one-third point from the dart's far leg to the side; it is only the
        ' scratch midpoint for the truing call.
        Point2d1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)       'center of back waist dart
        Point2d1.Y = CbWaistPt.Y
        distance = LINELENGTH(Point2d1, BSideWaist)
        distance = distance / 3
        Call Locate(Point2d1, BSideWaist, distance, Point2d)

        '========= definition points for the back dart
        Point2d2.X = CbWaistPt.X + udtSetting.BDartPosition
        Point2d2.Y = CbWaistPt.Y
        MarkPtRd.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)      'front dart
        MarkPtRd.Y = CbWaistPt.Y - udtSetting.LBDartLength

        Point2d1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)     'left point of the waist back dart
        Point2d1.Y = CbWaistPt.Y

        dAngle = DEG2RAD(gdWildCutAngle)
        Point2d3.X = CbWaistPt.X + udtSetting.BDartPosition
        Point2d3.Y = CbWaistPt.Y
        distance = LINELENGTH(BSideHip, Point2d3)

        ' Point2d3 and Point2d2 both start at the dart position, so CbDartPt and the turned near
        ' leg start from the same point.
        Call LinePt(BSideHip, Point2d3, distance, -dAngle, CbDartPt)
        distance = LINELENGTH(BSideHip, CbWaistPt)
        Call LinePt(BSideHip, CbWaistPt, distance, -dAngle, CbWaistPt)
        distance = LINELENGTH(BSideHip, Point2d2)
        Call LinePt(BSideHip, Point2d2, distance, -dAngle, Point2d2)
        distance = LINELENGTH(BSideHip, Point2d1)
        Call LinePt(BSideHip, Point2d1, distance, -dAngle, Point2d1)

        distance = LINELENGTH(BSideHip, MarkPtRd)
        Call LinePt(BSideHip, MarkPtRd, distance, -dAngle, MarkPtRd)
        distance = LINELENGTH(BSideHip, BSideWaist)
        Call LinePt(BSideHip, BSideWaist, distance, -dAngle, BSideWaist)

        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)
        Call DrawDartLeg(Point2d2, MarkPtRd)
        Call DrawDartLeg(Point2d1, MarkPtRd)

        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select

        Call AddLineBP(Point2d1, BSideWaist)

        WaistLen2 = LINELENGTH(Point2d1, BSideWaist)
        ' gdBWaistLength is measured on the turned points.
        gdBWaistLength = WaistLen1 + WaistLen2
        Call TrueFirstBackDart(Point2d1, Point2d2, Point2d, MarkPtRd)

    End Sub

    ''' <summary>
    ''' Two-dart back. The second dart is centred halfway between the first dart's centre and the
    ''' side waist. Its apex is LBDartLength - 0.25, passed through LinePt with +gdRAngle, where the
    ''' front routines use -gdRAngle. Its far leg is then adjusted by the leg-length difference.
    ''' </summary>
    Friend Sub DrawTwoBackPantDarts()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                               FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        Dim RightBackDart1 As Point2d
        Dim LeftBackDart1 As Point2d
        Dim RightBackDart2 As Point2d
        Dim LeftBackDart2 As Point2d
        Dim Point2d2 As Point2d
        Dim MarkPtRd As Point2d
        Dim Point2d1 As Point2d
        Dim Point2d As Point2d
        Dim DartPt2 As Point2d
        Dim WaistLen3 As Double
        Dim WaistLen4 As Double

        LeftBackDart1.X = CbWaistPt.X + udtSetting.BDartPosition  'definition for the back dart
        LeftBackDart1.Y = CbWaistPt.Y
        MarkPtRd.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)       'front dart
        MarkPtRd.Y = CbWaistPt.Y - udtSetting.LBDartLength          'below the waistline
        RightBackDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RightBackDart1.Y = CbWaistPt.Y

        Point2d1.X = MarkPtRd.X      'drops down to the sideseam
        Point2d1.Y = LeftBackDart1.Y    ' sideseam
        ' Point2d1 is the first dart's centre on the waist level, and Point2d, midway to the side,
        ' is the second dart's centre.
        Call LocateMid(Point2d1, BSideWaist, Point2d)

        Call Locate(Point2d, LeftBackDart1, BDart / 2, RightBackDart2)
        Call Locate(Point2d, LeftBackDart1, -(BDart / 2), LeftBackDart2)
        Call Locate(Point2d, LeftBackDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(Point2d, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)
        'real back dart after first scale
        WaistLen3 = LINELENGTH(LeftBackDart2, DartPt2)
        WaistLen4 = LINELENGTH(RightBackDart2, DartPt2)
        WaistLen3 = WaistLen4 - WaistLen3
        Call Locate(LeftBackDart2, DartPt2, -WaistLen3, LeftBackDart2)

        ' Point2d is reused as the waist end at the dart position once the second dart's points
        ' are placed.
        Point2d.X = CbWaistPt.X + udtSetting.BDartPosition    ' locate new waist point
        Point2d.Y = CbWaistPt.Y

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CbWaistPt, Point2d)
        Else
            Call AddLineBP(CbWaistPt, Point2d)
        End If
        WaistLen1 = LINELENGTH(CbWaistPt, Point2d)

        Call DrawDartLeg(LeftBackDart1, MarkPtRd)
        Call DrawDartLeg(RightBackDart1, MarkPtRd)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(RightBackDart1, RightBackDart2)
        Else
            Call AddLineBP(RightBackDart1, RightBackDart2)
        End If

        ' The middle segment runs from the first dart's far leg to the second dart's near leg.
        WaistLen2 = LINELENGTH(RightBackDart1, RightBackDart2)
        Call DrawDartLeg(RightBackDart2, DartPt2)
        Call DrawDartLeg(LeftBackDart2, DartPt2)

        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LeftBackDart2, BSideWaist)

        Else
            Call AddLineBP(LeftBackDart2, BSideWaist)

        End If

        ' The sum leaves out both dart openings.
        gdBWaistLength = WaistLen1 + WaistLen2 + LINELENGTH(LeftBackDart2, BSideWaist)

        If udtStyle.LWaist = 11 Then   'facing for elastic pants

            Call Locate(CbWaistPt, BMidHip, udtSetting.WaistbandWidth, LeftBot)
            Point2d.X = BSideHip.X
            Point2d.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, Point2d, BSideHip, udtSetting.WaistbandWidth, RightBot)

            ' The second dart's legs go to DrawPantsBackFacedWaist in the order LeftBackDart2,
            ' RightBackDart2.
            Call DrawPantsBackFacedWaist(RightBackDart1, LeftBackDart1, LeftBackDart2, RightBackDart2, RDart3, LDart3, BSideWaist, RightBot, CbWaistPt, LeftBot)

        End If
        ' Point2d is overwritten by the first truing call and again by the second.
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            Call TrueFirstBackDart(RightBackDart1, LeftBackDart1, Point2d, MarkPtRd)
            Call TrueSecondBackDart(LeftBackDart2, RightBackDart2, Point2d, DartPt2)
        End If

    End Sub

    ''' <summary>
    ''' Wild-cut two-dart back. Points are built as in DrawTwoBackPantDarts, then each one,
    ''' including both apexes and the side waist, is passed through LinePt about BSideHip with angle
    ''' -DEG2RAD(gdWildCutAngle). WaistLen4 serves as a scratch distance during that step. No band
    ''' is built, and both darts are always trued.
    ''' </summary>
    Friend Sub DrawWildCutTwoBackPantDarts(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                               FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Dim RightBackDart1 As Point2d
        Dim LeftBackDart1 As Point2d
        Dim RightBackDart2 As Point2d
        Dim LeftBackDart2 As Point2d
        Dim Point2d2 As Point2d
        Dim MarkPtRd As Point2d
        Dim Point2d1 As Point2d
        Dim Point2d As Point2d
        Dim DartPt2 As Point2d
        Dim WaistLen3 As Double
        Dim WaistLen4 As Double
        Dim LeftWaistDart As Point2d
        Dim Point2d3 As Point2d
        LeftBackDart1.X = CbWaistPt.X + udtSetting.BDartPosition  'definition for the back dart
        LeftBackDart1.Y = CbWaistPt.Y
        MarkPtRd.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)       'front dart
        MarkPtRd.Y = CbWaistPt.Y - udtSetting.LBDartLength          'below the waistline
        RightBackDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RightBackDart1.Y = CbWaistPt.Y

        Point2d1.X = MarkPtRd.X      'drops down to the sideseam
        Point2d1.Y = LeftBackDart1.Y    ' sideseam
        Call LocateMid(Point2d1, BSideWaist, Point2d)

        Call Locate(Point2d, LeftBackDart1, BDart / 2, RightBackDart2)
        Call Locate(Point2d, LeftBackDart1, -(BDart / 2), LeftBackDart2)
        Call Locate(Point2d, LeftBackDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(Point2d, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)
        'real back dart after first scale
        WaistLen3 = LINELENGTH(LeftBackDart2, DartPt2)
        WaistLen4 = LINELENGTH(RightBackDart2, DartPt2)
        WaistLen3 = WaistLen4 - WaistLen3
        Call Locate(LeftBackDart2, DartPt2, -WaistLen3, LeftBackDart2)

        dAngle = DEG2RAD(gdWildCutAngle)
        Point2d3.X = CbWaistPt.X + udtSetting.BDartPosition
        Point2d3.Y = CbWaistPt.Y
        ' Point2d3 is the dart position; its turned copy CbDartPt ends the first waist segment,
        ' while LeftBackDart1 at the same spot is turned separately for the dart leg.
        WaistLen4 = LINELENGTH(BSideHip, Point2d3)
        Call LinePt(BSideHip, Point2d3, WaistLen4, -dAngle, CbDartPt)
        WaistLen4 = LINELENGTH(BSideHip, CbWaistPt)
        Call LinePt(BSideHip, CbWaistPt, WaistLen4, -dAngle, CbWaistPt)
        WaistLen4 = LINELENGTH(BSideHip, LeftBackDart1)
        Call LinePt(BSideHip, LeftBackDart1, WaistLen4, -dAngle, LeftBackDart1)
        WaistLen4 = LINELENGTH(BSideHip, RightBackDart2)
        Call LinePt(BSideHip, RightBackDart2, WaistLen4, -dAngle, RightBackDart2)
        WaistLen4 = LINELENGTH(BSideHip, RightBackDart1)
        Call LinePt(BSideHip, RightBackDart1, WaistLen4, -dAngle, RightBackDart1)
        WaistLen4 = LINELENGTH(BSideHip, LeftBackDart2)
        Call LinePt(BSideHip, LeftBackDart2, WaistLen4, -dAngle, LeftBackDart2)
        WaistLen4 = LINELENGTH(BSideHip, MarkPtRd)
        Call LinePt(BSideHip, MarkPtRd, WaistLen4, -dAngle, MarkPtRd)
        WaistLen4 = LINELENGTH(BSideHip, DartPt2)
        Call LinePt(BSideHip, DartPt2, WaistLen4, -dAngle, DartPt2)
        WaistLen4 = LINELENGTH(BSideHip, BSideWaist)
        Call LinePt(BSideHip, BSideWaist, WaistLen4, -dAngle, BSideWaist)
        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)

        Call DrawDartLeg(LeftBackDart1, MarkPtRd)
        Call DrawDartLeg(RightBackDart1, MarkPtRd)

        Call AddLineBP(RightBackDart1, RightBackDart2)
        WaistLen2 = LINELENGTH(RightBackDart1, RightBackDart2)

        Call DrawDartLeg(RightBackDart2, DartPt2)
        Call DrawDartLeg(LeftBackDart2, DartPt2)
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select
        Call AddLineBP(LeftBackDart2, BSideWaist)

        gdBWaistLength = WaistLen1 + WaistLen2 + LINELENGTH(LeftBackDart2, BSideWaist)

        Call TrueFirstBackDart(RightBackDart1, LeftBackDart1, Point2d, MarkPtRd)
        Call TrueSecondBackDart(LeftBackDart2, RightBackDart2, Point2d, DartPt2)

    End Sub

    ''' <summary>
    ''' Three-dart back. Darts two and three are centred one third and two thirds of the way from
    ''' the first dart's centre to the side waist, with apexes 0.25 and 0.5 shorter. Only the second
    ''' dart's leg is adjusted by the length difference. gdBWaistLength sums four segments.
    ''' </summary>
    Friend Sub DrawThreeBackPantDarts(ByRef BSideWaist As Point2d)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                               FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        Dim WaistLen5 As Double
        Dim WaistLen4 As Double
        Dim RightBackDart1 As Point2d
        Dim LeftBackDart1 As Point2d
        Dim RightBackDart2 As Point2d
        Dim LeftBackDart2 As Point2d
        Dim Point2d2 As Point2d
        Dim MarkPtRd As Point2d
        Dim Point2d1 As Point2d
        Dim Point2d7 As Point2d
        Dim Point2d As Point2d
        Dim Point2d4 As Point2d
        Dim DartPt2 As Point2d

        LeftBackDart1.X = CbWaistPt.X + udtSetting.BDartPosition  'definition for the back dart
        LeftBackDart1.Y = CbWaistPt.Y
        MarkPtRd.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)       'front dart
        MarkPtRd.Y = CbWaistPt.Y - udtSetting.LBDartLength          'below the waistline
        RightBackDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RightBackDart1.Y = CbWaistPt.Y

        Point2d1.X = MarkPtRd.X     'drops down to the sideseam
        Point2d1.Y = LeftBackDart1.Y
        Dim LegLength As Double = LINELENGTH(Point2d1, BSideWaist)
        LegLength = LegLength / 3   'bottom back of dart
        Call Locate(Point2d1, BSideWaist, LegLength, Point2d4)
        Call Locate(Point2d4, LeftBackDart1, BDart / 2, RightBackDart2)
        Call Locate(Point2d4, LeftBackDart1, -(BDart / 2), LeftBackDart2)
        Call Locate(Point2d4, LeftBackDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(Point2d4, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)

        ' Point2d7 is the third dart's centre. Point2d2 and Point2d become its legs, laid along
        ' the line to RightBackDart2, and Point2d1 is reused as its apex.
        Call Locate(Point2d4, BSideWaist, LegLength, Point2d7)
        Call Locate(Point2d7, RightBackDart2, BDart / 2, Point2d2)
        Call Locate(Point2d7, RightBackDart2, -(BDart / 2), Point2d)
        Call Locate(Point2d7, RightBackDart2, udtSetting.LBDartLength - 0.5, Point2d1)
        Call LinePt(Point2d7, Point2d1, udtSetting.LBDartLength - 0.5, gdRAngle, Point2d1)

        ' Only LeftBackDart2 is moved by the difference between its leg length and
        ' RightBackDart2's, both measured to DartPt2.
        WaistLen4 = LINELENGTH(LeftBackDart2, DartPt2)
        WaistLen5 = LINELENGTH(RightBackDart2, DartPt2)
        WaistLen4 = WaistLen5 - WaistLen4
        Call Locate(LeftBackDart2, DartPt2, -WaistLen4, LeftBackDart2)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CbWaistPt, LeftBackDart1)
        Else
            Call AddLineBP(CbWaistPt, LeftBackDart1)
        End If
        WaistLen1 = LINELENGTH(CbWaistPt, LeftBackDart1)

        Call DrawDartLeg(LeftBackDart1, MarkPtRd)
        Call DrawDartLeg(RightBackDart1, MarkPtRd)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(RightBackDart1, RightBackDart2)
        Else
            Call AddLineBP(RightBackDart1, RightBackDart2)
        End If
        WaistLen2 = LINELENGTH(RightBackDart1, RightBackDart2)
        Call DrawDartLeg(RightBackDart2, DartPt2)
        Call DrawDartLeg(LeftBackDart2, DartPt2)
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LeftBackDart2, Point2d2)
        Else
            Call AddLineBP(LeftBackDart2, Point2d2)
        End If
        ' The third segment runs from the second dart's far leg to the third dart's near leg,
        ' Point2d2.
        WaistLen3 = LINELENGTH(LeftBackDart2, Point2d2)
        Call DrawDartLeg(Point2d2, Point2d1)
        Call DrawDartLeg(Point2d, Point2d1)
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(Point2d, BSideWaist)
        Else
            Call AddLineBP(Point2d, BSideWaist)
        End If
        gdBWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + LINELENGTH(Point2d, BSideWaist)

        ' Style 11 passes all three darts' legs to DrawPantsBackFacedWaist.
        If udtStyle.LWaist = 11 Then
            Call Locate(CbWaistPt, BMidHip, udtSetting.WaistbandWidth, LeftBot)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, RightBot)
            Call DrawPantsBackFacedWaist(RightBackDart1, LeftBackDart1, LeftBackDart2, RightBackDart2, Point2d, Point2d2, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        ' Point2d4 is overwritten by the first two truing calls and Point2d7 by the third.
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            Call TrueFirstBackDart(RightBackDart1, LeftBackDart1, Point2d4, MarkPtRd)
            Call TrueSecondBackDart(LeftBackDart2, RightBackDart2, Point2d4, DartPt2)
            Call TrueThirdBackDart(Point2d, Point2d2, Point2d7, Point2d1)
        End If
    End Sub

    ''' <summary>
    ''' Wild-cut three-dart back. Points are built as in DrawThreeBackPantDarts, and all twelve are
    ''' passed through LinePt about BSideHip with angle -DEG2RAD(gdWildCutAngle) before drawing. No
    ''' band is built, and all three darts are trued.
    ''' </summary>
    Friend Sub DrawWildCutThreeBackPantDarts(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                               FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Dim RightBackDart1 As Point2d
        Dim LeftBackDart1 As Point2d
        Dim RightBackDart2 As Point2d
        Dim LeftBackDart2 As Point2d
        Dim Point2d2 As Point2d
        Dim MarkPtRd As Point2d
        Dim Point2d1 As Point2d
        Dim Point2d7 As Point2d
        Dim Point2d As Point2d
        Dim Point2d4 As Point2d
        Dim DartPt2 As Point2d
        Dim LeftWaistDart As Point2d
        Dim WaistLen5 As Double
        Dim WaistLen4 As Double
        Dim Point2d3 As Point2d

        LeftBackDart1.X = CbWaistPt.X + udtSetting.BDartPosition  'definition for the back dart
        LeftBackDart1.Y = CbWaistPt.Y
        MarkPtRd.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)       'front dart
        MarkPtRd.Y = CbWaistPt.Y - udtSetting.LBDartLength          'below the waistline
        RightBackDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RightBackDart1.Y = CbWaistPt.Y

        Point2d1.X = MarkPtRd.X     'drops down to the sideseam
        Point2d1.Y = LeftBackDart1.Y
        Dim LegLength As Double = LINELENGTH(Point2d1, BSideWaist)
        LegLength = LegLength / 3   'bottom back of dart
        Call Locate(Point2d1, BSideWaist, LegLength, Point2d4)
        Call Locate(Point2d4, LeftBackDart1, BDart / 2, RightBackDart2)
        Call Locate(Point2d4, LeftBackDart1, -(BDart / 2), LeftBackDart2)
        Call Locate(Point2d4, LeftBackDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(Point2d4, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)

        Call Locate(Point2d4, BSideWaist, LegLength, Point2d7)
        Call Locate(Point2d7, RightBackDart2, BDart / 2, Point2d2)
        Call Locate(Point2d7, RightBackDart2, -(BDart / 2), Point2d)
        Call Locate(Point2d7, RightBackDart2, udtSetting.LBDartLength - 0.5, Point2d1)
        Call LinePt(Point2d7, Point2d1, udtSetting.LBDartLength - 0.5, gdRAngle, Point2d1)

        WaistLen4 = LINELENGTH(LeftBackDart2, DartPt2)
        WaistLen5 = LINELENGTH(RightBackDart2, DartPt2)
        WaistLen4 = WaistLen5 - WaistLen4
        Call Locate(LeftBackDart2, DartPt2, -WaistLen4, LeftBackDart2)

        dAngle = DEG2RAD(gdWildCutAngle)
        Point2d3.X = CbWaistPt.X + udtSetting.BDartPosition
        Point2d3.Y = CbWaistPt.Y
        ' WaistLen1 holds each scratch distance during the turning step; it receives the real
        ' first waist segment only after BSideWaist is turned.
        WaistLen1 = LINELENGTH(BSideHip, Point2d3)
        Call LinePt(BSideHip, Point2d3, WaistLen1, -dAngle, CbDartPt)
        WaistLen1 = LINELENGTH(BSideHip, CbWaistPt)
        Call LinePt(BSideHip, CbWaistPt, WaistLen1, -dAngle, CbWaistPt)
        WaistLen1 = LINELENGTH(BSideHip, LeftBackDart1)
        Call LinePt(BSideHip, LeftBackDart1, WaistLen1, -dAngle, LeftBackDart1)
        WaistLen1 = LINELENGTH(BSideHip, RightBackDart2)
        Call LinePt(BSideHip, RightBackDart2, WaistLen1, -dAngle, RightBackDart2)
        WaistLen1 = LINELENGTH(BSideHip, Point2d2)
        Call LinePt(BSideHip, Point2d2, WaistLen1, -dAngle, Point2d2)
        WaistLen1 = LINELENGTH(BSideHip, RightBackDart1)
        Call LinePt(BSideHip, RightBackDart1, WaistLen1, -dAngle, RightBackDart1)
        WaistLen1 = LINELENGTH(BSideHip, LeftBackDart2)
        Call LinePt(BSideHip, LeftBackDart2, WaistLen1, -dAngle, LeftBackDart2)
        WaistLen1 = LINELENGTH(BSideHip, Point2d)
        Call LinePt(BSideHip, Point2d, WaistLen1, -dAngle, Point2d)
        WaistLen1 = LINELENGTH(BSideHip, MarkPtRd)
        Call LinePt(BSideHip, MarkPtRd, WaistLen1, -dAngle, MarkPtRd)
        WaistLen1 = LINELENGTH(BSideHip, DartPt2)
        Call LinePt(BSideHip, DartPt2, WaistLen1, -dAngle, DartPt2)
        WaistLen1 = LINELENGTH(BSideHip, Point2d1)
        Call LinePt(BSideHip, Point2d1, WaistLen1, -dAngle, Point2d1)
        WaistLen1 = LINELENGTH(BSideHip, BSideWaist)
        Call LinePt(BSideHip, BSideWaist, WaistLen1, -dAngle, BSideWaist)
        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)

        Call DrawDartLeg(LeftBackDart1, MarkPtRd)
        Call DrawDartLeg(RightBackDart1, MarkPtRd)
        Call AddLineBP(RightBackDart1, RightBackDart2)
        WaistLen2 = LINELENGTH(RightBackDart1, RightBackDart2)
        Call DrawDartLeg(RightBackDart2, DartPt2)
        Call DrawDartLeg(LeftBackDart2, DartPt2)
        Call AddLineBP(LeftBackDart2, Point2d2)
        WaistLen3 = LINELENGTH(LeftBackDart2, Point2d2)
        Call DrawDartLeg(Point2d2, Point2d1)
        Call DrawDartLeg(Point2d, Point2d1)
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select
        Call AddLineBP(Point2d, BSideWaist)
        ' The total uses the turned points and leaves out the three dart openings.
        gdBWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + LINELENGTH(Point2d, BSideWaist)
        Call TrueFirstBackDart(RightBackDart1, LeftBackDart1, Point2d4, MarkPtRd)
        Call TrueSecondBackDart(LeftBackDart2, RightBackDart2, Point2d4, DartPt2)
        Call TrueThirdBackDart(Point2d, Point2d2, Point2d7, Point2d1)

    End Sub

    '============================================ (Start)Calculate dart point======================================================
    Friend Sub CalcOneFrontPantDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)
        ' Returns the one-dart front points without drawing, using the same formulas as
        ' DrawOneFrontPantDart. GetPantDimensions refreshes the shared points first.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist,
                               BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        Dim Point2d1 As Point2d
        Point2d1.X = -(udtSetting.FDartPosition + FDart)                'fold line   for the left point of the waist dart
        Point2d1.Y = CfWaistPt.Y
        Dim LegLength As Double = LINELENGTH(Point2d1, FSideWaist)
        LegLength = LegLength / 3

        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition                       'dart position
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)     ' the dart point below waist line
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)       ' left point of the waist dart
        LDart1.Y = CfWaistPt.Y

    End Sub

    Friend Sub CalcTwoFrontPantDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        ' Returns the two-dart front points without drawing. The second dart is located from a
        ' fold point at X -(FDartPosition + FDart), which is not offset by CfWaistPt.X, one third
        ' of the way to the side, with its apex at the full LFDartLength.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist,
                               BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Dim Point2d1 As Point2d
        Dim Point2d2 As Point2d
        Point2d1.X = -(udtSetting.FDartPosition + FDart)                'fold line    for the first front dart
        Point2d1.Y = CfWaistPt.Y
        Dim LegLength As Double = LINELENGTH(Point2d1, FSideWaist)
        LegLength = LegLength / 3

        Call Locate(Point2d1, FSideWaist, LegLength, Point2d2)
        Call Locate(Point2d2, Point2d1, FDart / 2, RDart2)
        Call Locate(Point2d2, Point2d1, -(FDart / 2), LDart2)
        Call Locate(Point2d2, Point2d1, udtSetting.LFDartLength, DartPt2)
        Call LinePt(Point2d2, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition                       'dart position
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)     ' the dart point below waist line
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)       ' left point of the waist dart
        LDart1.Y = CfWaistPt.Y

    End Sub

    ''' <summary>
    ''' Returns the one-dart back points without drawing: near leg at BDartPosition from centre
    ''' back, far leg BDart further, and the apex LBDartLength down at their centre.
    ''' </summary>
    Friend Sub CalcOneBackPantDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)
        Dim Point2d As Point2d
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Point2d.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)     'center of back waist dart
        Point2d.Y = CbWaistPt.Y
        Dim LegLength As Double = LINELENGTH(Point2d, BSideWaist)
        LegLength = LegLength / 3

        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength          'below the waistline
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

    End Sub

    ''' <summary>
    ''' Returns the two-dart back points without drawing. The second dart is centred one third of
    ''' the way from the first dart's far leg to the side. Here RDart2 sits at -BDart/2 and LDart2
    ''' at +BDart/2 along the line back to the first dart, and its apex drops straight down to
    ''' LBDartLength below the centre-back waist.
    ''' </summary>
    Friend Sub CalcTwoBackPantDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist,
                               BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        Dim Point2d As Point2d
        Dim Point2d1 As Point2d
        'Locate dart points
        Point2d1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)     'left point of the waist back dart
        Point2d1.Y = CbWaistPt.Y
        Dim LegLength As Double = LINELENGTH(Point2d1, BSideWaist)
        LegLength = LegLength / 3

        Call Locate(Point2d1, BSideWaist, LegLength, Point2d)
        Call Locate(Point2d, Point2d1, -(BDart / 2), RDart2)
        Call Locate(Point2d, Point2d1, BDart / 2, LDart2)
        DartPt2.X = Point2d.X
        DartPt2.Y = CbWaistPt.Y - udtSetting.LBDartLength          'below the waistline
        'Locate points for back darts
        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength          'below the waistline
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        ' RDart2 is moved along the line to DartPt2 by the difference between the two leg lengths.
        Dim WaistLen1 As Double = LINELENGTH(RDart2, DartPt2)
        Dim WaistLen2 As Double = LINELENGTH(LDart2, DartPt2)
        WaistLen1 = WaistLen2 - WaistLen1
        Call Locate(RDart2, DartPt2, -WaistLen1, RDart2)
    End Sub

    '==============================================(End)Calculate dart point======================================================
    Friend Function JEANSCROTCH() As Double
        If udtMeas.HipCir = 0 Then JEANSCROTCH = 0
        ' Step table on hip circumference: 1.375 below 32, then 0.125 more per inch up to 2 at 36,
        ' a flat 2 up to 40, then 0.125 more per two inches up to 4 at 70 and above. From here on
        ' the ranges do not overlap, so exactly one assignment fires for a hip of 32 or more;
        ' HipCir 45 gives 2.375.
        If udtMeas.HipCir < 32 Then JEANSCROTCH = 1.375
        If udtMeas.HipCir >= 32 And udtMeas.HipCir < 33 Then JEANSCROTCH = 1.5
        If udtMeas.HipCir >= 33 And udtMeas.HipCir < 34 Then JEANSCROTCH = 1.625
        If udtMeas.HipCir >= 34 And udtMeas.HipCir < 35 Then JEANSCROTCH = 1.75
        If udtMeas.HipCir >= 35 And udtMeas.HipCir < 36 Then JEANSCROTCH = 1.875
        If udtMeas.HipCir >= 36 And udtMeas.HipCir < 40 Then JEANSCROTCH = 2
        If udtMeas.HipCir >= 40 And udtMeas.HipCir < 42 Then JEANSCROTCH = 2.125
        If udtMeas.HipCir >= 42 And udtMeas.HipCir < 44 Then JEANSCROTCH = 2.25
        If udtMeas.HipCir >= 44 And udtMeas.HipCir < 46 Then JEANSCROTCH = 2.375
        If udtMeas.HipCir >= 46 And udtMeas.HipCir < 48 Then JEANSCROTCH = 2.5
        If udtMeas.HipCir >= 48 And udtMeas.HipCir < 50 Then JEANSCROTCH = 2.625
        If udtMeas.HipCir >= 50 And udtMeas.HipCir < 52 Then JEANSCROTCH = 2.75
        If udtMeas.HipCir >= 52 And udtMeas.HipCir < 54 Then JEANSCROTCH = 2.875
        If udtMeas.HipCir >= 54 And udtMeas.HipCir < 56 Then JEANSCROTCH = 3
        If udtMeas.HipCir >= 56 And udtMeas.HipCir < 58 Then JEANSCROTCH = 3.125
        If udtMeas.HipCir >= 58 And udtMeas.HipCir < 60 Then JEANSCROTCH = 3.25
        If udtMeas.HipCir >= 60 And udtMeas.HipCir < 62 Then JEANSCROTCH = 3.375
        If udtMeas.HipCir >= 62 And udtMeas.HipCir < 64 Then JEANSCROTCH = 3.5
        If udtMeas.HipCir >= 64 And udtMeas.HipCir < 66 Then JEANSCROTCH = 3.625
        If udtMeas.HipCir >= 66 And udtMeas.HipCir < 68 Then JEANSCROTCH = 3.75
        If udtMeas.HipCir >= 68 And udtMeas.HipCir < 70 Then JEANSCROTCH = 3.875
        If udtMeas.HipCir >= 70 Then JEANSCROTCH = 4
    End Function

    ''' <summary>
    ''' Closes a dart at the waist. MidDart becomes the midpoint of the two legs raised by 0.125,
    ''' lines join it to both legs, and DrawDartCenter runs from it to the apex. Whatever MidDart
    ''' held on entry is replaced, so callers pass scratch points.
    ''' </summary>
    Friend Sub TrueFirstFrontDart(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef MidDart As Point2d, ByRef DartPt1 As Point2d)
        Call LocateMid(RDart1, LDart1, MidDart)
        MidDart.Y = MidDart.Y + 0.125

        Call AddLineBP(MidDart, RDart1)
        Call AddLineBP(MidDart, LDart1)

        Call DrawDartCenter(MidDart, DartPt1)
    End Sub

    ''' <summary>
    ''' Same peak-and-centre construction as TrueFirstFrontDart, used for the second and third front
    ''' darts; MidDart2 is overwritten.
    ''' </summary>
    Friend Sub TrueSecondFrontDart(ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt2 As Point2d)
        Call LocateMid(RDart2, LDart2, MidDart2)
        MidDart2.Y = MidDart2.Y + 0.125

        Call AddLineBP(MidDart2, RDart2)
        Call AddLineBP(MidDart2, LDart2)

        Call DrawDartCenter(MidDart2, DartPt2)
    End Sub

    ''' <summary>
    ''' Same peak-and-centre construction for the first back dart; MidDart2 is overwritten.
    ''' </summary>
    Friend Sub TrueFirstBackDart(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt1 As Point2d)
        Call LocateMid(RDart1, LDart1, MidDart2)
        MidDart2.Y = MidDart2.Y + 0.125
        Call AddLineBP(MidDart2, RDart1)
        Call AddLineBP(MidDart2, LDart1)

        Call DrawDartCenter(MidDart2, DartPt1)
    End Sub

    ''' <summary>
    ''' Same construction for the second back dart; MidDart2 is overwritten.
    ''' </summary>
    Friend Sub TrueSecondBackDart(ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt2 As Point2d)
        Call LocateMid(RDart2, LDart2, MidDart2)
        MidDart2.Y = MidDart2.Y + 0.125
        Call AddLineBP(MidDart2, RDart2)
        Call AddLineBP(MidDart2, LDart2)

        Call DrawDartCenter(MidDart2, DartPt2)
    End Sub

    ''' <summary>
    ''' Same construction for the third back dart; MidDart3 is overwritten.
    ''' </summary>
    Friend Sub TrueThirdBackDart(ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef MidDart3 As Point2d, ByRef DartPt3 As Point2d)
        Call LocateMid(RDart3, LDart3, MidDart3)
        MidDart3.Y = MidDart3.Y + 0.125
        Call AddLineBP(MidDart3, RDart3)
        Call AddLineBP(MidDart3, LDart3)

        Call DrawDartCenter(MidDart3, DartPt3)
    End Sub

End Module
