' modSloperStyles routines of modSloperStyles.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modSloperStyles

    '=============================================================================
    '=============================================================================
    Friend Sub GetSkirtSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FDart As Double, ByRef BDart As Double)
        'Finish Sloper Variables
        'Length of Skirt
        If udtShell.FinLength = 0 Then udtShell.FinLength = System.Math.Round(udtShell.KneeDepth)
        ' The Static locals keep their values between calls. dDropWaistAdj holds the
        ' full-circumference growth the last call added to LowWaist, and dDropWaistVal holds the
        ' LowWaist that call left behind. The growth is taken off only while LowWaist still equals
        ' that stored value, so a LowWaist set to anything else in the meantime is kept as it is.
        Static dDropWaistAdj As Double, dDropWaistVal As Double
        If dDropWaistAdj <> 0.0# And udtShell.LowWaist = dDropWaistVal Then udtShell.LowWaist = udtShell.LowWaist - dDropWaistAdj
        ' Cleared at once so that a call which returns early, with no waist drop applied, leaves
        ' nothing for the next call to subtract.
        dDropWaistAdj = 0.0#
        ' A zero LowWaist falls back to the body waist measurement and is written back into
        ' udtShell, so later calls see the filled-in value.
        If udtShell.LowWaist = 0.0# Then udtShell.LowWaist = udtMeas.WaistCir
        Sideseam = udtShell.FinLength
        ' Each quarter is the waist plus ease divided by four. Example: LowWaist 28 with WaistEase
        ' 1 gives FWaist = BWaist = 7.25.
        FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4.0#
        BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4.0#
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        ' Adjustment Point for straigt or hourglass shape of the different side
        If udtShell.SsMove = 0.0# Then
        ElseIf (udtShell.SsMove > 0.0#) Then
            ' Both non-zero branches come to the same thing: the front gains SsMove and the back
            ' loses it, so the half waist stays the same. Example: SsMove 0.5 turns 7.25/7.25 into
            ' 7.75/6.75, and SsMove -0.5 turns it into 6.75/7.75.
            FWaist = FWaist + udtShell.SsMove
            BWaist = BWaist - udtShell.SsMove
        ElseIf (udtShell.SsMove < 0.0#) Then
            FWaist = FWaist + udtShell.SsMove
            BWaist = BWaist + Math.Abs(udtShell.SsMove)
        End If
        ' Adjustment Point for straigt or hourglass shape of the different side
        If udtShell.SsMove = 0.0# Then
        ElseIf (udtShell.SsMove > 0.0#) Then
            ' The hip quarters are shifted by the same SsMove as the waist, so the side seam moves
            ' in one piece from waist to hip.
            FHip = FHip + udtShell.SsMove  'divide both
            BHip = BHip - udtShell.SsMove
        ElseIf (udtShell.SsMove < 0.0#) Then
            FHip = FHip + udtShell.SsMove
            BHip = BHip + Math.Abs(udtShell.SsMove)
        End If
        ' Both centre lines and the side seam are given the finished length, so all waist points
        ' start at the same height before any drop is applied.
        CFront = udtShell.FinLength
        CBack = udtShell.FinLength
        Sideseam = udtShell.FinLength
        'Get the FHip and the point of the waist darts
        If udtShell.FDartPosition = 0.0# Then udtShell.FDartPosition = 3.0#
        ' A zero dart position defaults to 3 and is stored back into udtShell, so the default
        ' persists and the next call sees it.
        If udtShell.BDartPosition = 0.0# Then udtShell.BDartPosition = 3.0#
        ' The dart positions are returned to the caller as the distance of the first waist dart
        ' from its centre line.
        FCwd = udtShell.FDartPosition
        BCwd = udtShell.BDartPosition
        '
        CalcSloperSkirtDartUptake(FDart, BDart, SDart)
        '
        CfWaistPt.X = 0.0#
        ' Front centre sits at X = 0 and back centre at X = -gdBodyWidth. Both side seams lie
        ' between them, and the waist line is at height FinLength.
        CfWaistPt.Y = CFront
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = CBack
        ' The side waist is pulled in from the hip by SDart, measured from front centre. Example:
        ' FHip 10 and SDart 0.6 give X = -9.4.
        FSideWaist.X = -(FHip - SDart)
        FSideWaist.Y = Sideseam
        ' The back is measured from back centre. Example: gdBodyWidth 20, BHip 10 and SDart 0.6
        ' give X = -10.6, which is 9.4 in from back centre at -20.
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.Y = Sideseam
        FSideHip.X = -FHip
        ' The hip points sit HipDepth below their side waist points, directly under the unshaped
        ' hip width.
        FSideHip.Y = FSideWaist.Y - udtShell.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtShell.HipDepth
        'Stretch or ease the waist band length to equal that of the ShHipLine length
        'The waist line is easied to the SsLine
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        ' The waist lengths before any drop are kept so that the growth caused by the drops can be
        ' measured afterwards.
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)
        ' Only positive centre drops are applied here, and they lower the centre waist point
        ' straight down by that amount.
        If udtShell.CfDrop > 0.0# Then
            CfWaistPt.X = 0.0#
            CfWaistPt.Y = CFront - udtShell.CfDrop
        End If
        If udtShell.CbDrop > 0.0# Then
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = CBack - udtShell.CbDrop
        End If

        ' The side drop moves each side waist point by SsDrop through Locate, with its own hip
        ' point as the second point, so both sides drop together.
        If udtShell.SsDrop > 0.0# Then
            Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
        End If
        FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLen = LINELENGTH(CbWaistPt, BSideWaist)
        ' Without any drop the lengths match exactly, and the darts from the first uptake stand.
        ' dDropWaistAdj stays zero, so the next call subtracts nothing.
        If FWaistLen = FWaistLenBefore And BWaistLen = BWaistLenBefore Then Exit Sub

        'Adjusting waist
        dDropWaistAdj = ((FWaistLen + BWaistLen) - (FWaistLenBefore + BWaistLenBefore)) * 2.0#
        udtShell.LowWaist = udtShell.LowWaist + dDropWaistAdj
        ' The grown value is remembered. The check at the start of the next call matches it only
        ' when no one has changed LowWaist since.
        dDropWaistVal = udtShell.LowWaist
        ' LowWaist was just grown by twice the change in the half waist, giving a
        ' full-circumference change. Example: front and back each 0.1 longer gives LowWaist + 0.4.
        ' The darts are then recalculated from the new LowWaist; the next call takes the growth
        ' off first.
        CalcSloperSkirtDartUptake(FDart, BDart, SDart)
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub GetDressSkirtSloperDimensions(ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FCwd As Double, ByRef BCwd As Double, ByRef FDart As Double, ByRef BDart As Double)
        'Finish Sloper Variables
        'Length of Skirt
        Sideseam = udtShell.FinLength
        ' Unlike the plain skirt, this uses the body waist and not LowWaist, and it applies no
        ' SsMove shift, so front and back quarters always stay equal.
        FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        ' The uptake is computed only when both dart counts are positive, since it divides by
        ' both. Otherwise FDart, BDart and SDart keep whatever values they held on entry.
        If udtShell.NumFWaistDarts > 0 And udtShell.NumBWaistDarts > 0 Then
            CalcDressSkirtSloperDartUptake(FDart, BDart, SDart)
        End If
        'Get the FHip and the point of the waist darts
        If udtShell.FDartPosition = 0.0# Then udtShell.FDartPosition = 3.0#
        If udtShell.BDartPosition = 0.0# Then udtShell.BDartPosition = 3.0#
        FCwd = udtShell.FDartPosition
        BCwd = udtShell.BDartPosition
        Sideseam = udtShell.FinLength
        '
        CfWaistPt.X = 0.0#
        ' Both centre waist points sit 1/8 below the side waist height.
        CfWaistPt.Y = udtShell.FinLength - (1.0# / 8.0#)
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = udtShell.FinLength - (1.0# / 8.0#)
        FSideWaist.X = -(FHip - SDart)
        FSideWaist.Y = udtShell.FinLength
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.Y = udtShell.FinLength
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtShell.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        ' Both hips use the front side waist height, which equals the back one because both side
        ' waist points are at FinLength.
        BSideHip.Y = FSideWaist.Y - udtShell.HipDepth
        ' Two points on the front waist line, at the dart position and 1/4 further toward the
        ' side, are passed with the side waist point to LENGTHOFARC to measure the waist from the
        ' dart to the side.
        dpP0.X = -FCwd
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -(FCwd + 1.0# / 4.0#)
        dpP1.Y = CfWaistPt.Y
        Dim dFLWaistLen As Double
        dFLWaistLen = LENGTHOFARC(dpP0, dpP1, FSideWaist)

        ' The centre-to-dart distance is added back and every dart width is removed, leaving the
        ' sewn front waist. Example: arc 8.0, FCwd 3, FDart 0.5 and two darts give 8 + 3 - 1 =
        ' 10.0. Counts other than 2 or 3 are treated as one dart.
        If udtShell.NumFWaistDarts = 3 Then
            ' 3 Darts per sect
            dFLWaistLen = dFLWaistLen + FCwd - FDart * 3
        ElseIf udtShell.NumFWaistDarts = 2 Then
            ' 2 Darts per sect
            dFLWaistLen = dFLWaistLen + FCwd - FDart * 2
        Else
            ' 1 Dart per sect
            dFLWaistLen = dFLWaistLen + FCwd - FDart
        End If
        ' The sewn length is rounded to three places before it is compared with the target
        ' quarter.
        dFLWaistLen = System.Math.Round(dFLWaistLen, 3)
        ' Any excess over the target quarter is spread evenly over the darts. Example: 10.0
        ' against FWaist 7.25 with two darts adds 1.375 to each.
        If udtShell.NumFWaistDarts = 3 Then
            ' 3 Darts per sect
            FDart = FDart + (dFLWaistLen - FWaist) / 3.0#
        ElseIf udtShell.NumFWaistDarts = 2 Then
            ' 2 Darts per sect
            FDart = FDart + (dFLWaistLen - FWaist) / 2.0#
        Else
            ' 1 Dart per sect
            FDart = FDart + (dFLWaistLen - FWaist)
        End If
        '
        dpP0.X = -(gdBodyWidth - BCwd)
        ' The back dart points are measured from back centre toward the side, at BCwd and BCwd +
        ' 1/4.
        dpP0.Y = CbWaistPt.Y
        dpP1.X = -(gdBodyWidth - (BCwd + 1.0# / 4.0#))
        dpP1.Y = CbWaistPt.Y
        Dim dBLWaistLen As Double
        dBLWaistLen = LENGTHOFARC(dpP0, dpP1, BSideWaist)

        ' The back mirrors the front but falls through the other way: counts other than 1 or 2 are
        ' treated as three darts.
        If udtShell.NumBWaistDarts = 1 Then
            dBLWaistLen = dBLWaistLen + BCwd - BDart
        ElseIf udtShell.NumBWaistDarts = 2 Then
            dBLWaistLen = dBLWaistLen + BCwd - BDart * 2
        Else
            dBLWaistLen = dBLWaistLen + BCwd - BDart * 3
        End If
        ' As on the front, the length is rounded first, and then the difference from BWaist is
        ' shared over the back darts.
        dBLWaistLen = System.Math.Round(dBLWaistLen, 3)
        If udtShell.NumBWaistDarts = 1 Then
            BDart = BDart + (dBLWaistLen - BWaist)
        ElseIf udtShell.NumBWaistDarts = 2 Then
            BDart = BDart + (dBLWaistLen - BWaist) / 2.0#
        Else
            BDart = BDart + (dBLWaistLen - BWaist) / 3.0#
        End If
    End Sub

    ''' <summary>
    ''' The half hip-to-waist difference is split 33% to the front darts, 33% to the back darts and
    ''' 34% to the two side seams.
    ''' </summary>
    Friend Sub CalcDressSkirtSloperDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        'divided into 33%
        Dim HipMSideDiff As Double
        'Hip: Waist Difference
        HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2.0#)
        Dim FWaistCir As Double, BWaistCir As Double, FHipCir, BHipCir As Double
        ' Unlike SDart, the front and back darts use the separate front and back circumferences
        ' returned by GetWaist and GetHip.
        GetWaist(FWaistCir, BWaistCir)
        GetHip(FHipCir, BHipCir)
        ' Front example: FHipCir 10 and FWaistCir 7.5 give 2.5 × 2 × 0.33 = 1.65, divided by the
        ' number of front darts.
        FDart = ((FHipCir - FWaistCir) * 2 * (33.0# / 100.0#)) / (udtShell.NumFWaistDarts)
        BDart = ((BHipCir - BWaistCir) * 2 * (33.0# / 100.0#)) / (udtShell.NumBWaistDarts)
        SDart = HipMSideDiff * (34.0# / 100.0#) / 2.0#   'divided into 34% x 2
    End Sub

    Friend Sub GetPantSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, ByRef BCrotchExt As Double, ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        'Finish Sloper Variables
        If udtShell.LowWaist = 0.0# Then udtShell.LowWaist = udtMeas.WaistCir
        ' As in the skirt, the dart position defaults of 3 are written back into udtShell.
        If udtShell.FDartPosition = 0.0# Then udtShell.FDartPosition = 3.0#
        If udtShell.BDartPosition = 0.0# Then udtShell.BDartPosition = 3.0#
        Dim dCrotchExt, dAngle As Double
        Select Case giGarmentType
            ' Garment type 5 works from the body waist and the torso dart positions, and its
            ' centre lines are lowered by 1/8 at the front and 1/4 at the back from gdSideseam.
            Case 5 'Bodysuit sloper
                FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
                BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
                FCwd = udtShell.FTorsoDartPosition
                BCwd = udtShell.BTorsoDartPosition
                Sideseam = gdSideseam
                CFront = Sideseam - (1.0# / 8.0#)
                CBack = Sideseam - (1.0# / 4.0#)
            Case Else
                ' All other pants work from LowWaist. The front gains SsMove and the back loses
                ' it, keeping the half waist unchanged, exactly as in the skirt.
                FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4.0#
                BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4.0#
                ' Adjustment Point for straigt or hourglass shape of the different side
                If udtShell.SsMove = 0.0# Then
                ElseIf (udtShell.SsMove > 0.0#) Then
                    FWaist = FWaist + udtShell.SsMove
                    BWaist = BWaist - udtShell.SsMove
                ElseIf (udtShell.SsMove < 0.0#) Then
                    FWaist = FWaist + udtShell.SsMove
                    BWaist = BWaist + Math.Abs(udtShell.SsMove)
                End If
                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
                ' Adjustment Point for straigt or hourglass shape of the different side
                If udtShell.SsMove = 0.0# Then
                ElseIf (udtShell.SsMove > 0.0#) Then
                    FHip = FHip + udtShell.SsMove  'divide both
                    BHip = BHip - udtShell.SsMove
                ElseIf (udtShell.SsMove < 0.0#) Then
                    FHip = FHip + udtShell.SsMove
                    BHip = BHip + Math.Abs(udtShell.SsMove)
                End If
                ' For these pants both centres and the side seam share the height gdSideseam.
                CFront = gdSideseam
                CBack = gdSideseam
                Sideseam = CFront
        End Select

        ' The crotch extensions scale each hip quarter by a module factor and add the user
        ' adjustment. The back extension is first reduced by 3/4.
        FCrotchExt = FHip * gdFCrotch + udtShell.FCrotchExt
        BCrotchExt = BHip * gdBCrotch - (3.0# / 4.0#) + udtShell.BCrotchExt
        'Calculate the measuremnent to get the desired hipline
        dCrotchExt = FHip + BHip + (FCrotchExt + BCrotchExt)
        '
        dAngle = dCrotchExt - (gdThighCir + (2.0# + 1.0# / 2.0#))
        ' The full width across both hips and both extensions must reach the thigh plus 2.5, and
        ' any shortfall is shared equally. Example: width 24 with thigh 23 needs 25.5, so each
        ' extension gains 0.75.
        If dCrotchExt < gdThighCir + (2.0# + 1.0# / 2.0#) Then
            FCrotchExt = FCrotchExt + Math.Abs(dAngle / 2.0#)
            BCrotchExt = BCrotchExt + Math.Abs(dAngle / 2.0#)
        End If
        ' The front grain sits halfway between the side hip at -FHip and the crotch point at
        ' +FCrotchExt. Example: FHip 10 and extension 2 give 6.
        FGrain = (FHip + FCrotchExt) / 2.0#
        ' This works out to (BCrotchExt + BHip) / 2, the back counterpart measured from the back
        ' side hip.
        BGrain = ((gdBodyWidth + BCrotchExt) - (gdBodyWidth - BHip)) / 2.0#
        'x Leg/Grain
        FCwd = FHip - FGrain
        ' The dart position becomes the distance from the hip quarter to the grain line, for every
        ' garment type.
        BCwd = BHip - BGrain
        ' x Leg/Grain
        FHem = (udtShell.PantsHemCir / 2.0#) - (1.0# / 4.0#)
        ' The back hem takes 1/4 more than half the hem circumference and the front 1/4 less, so
        ' both together still make the full hem.
        BHem = (udtShell.PantsHemCir / 2.0#) + (1.0# / 4.0#)
        ' At the hem only half of SsMove is shifted from back to front.
        If udtShell.SsMove = 0.0# Then
        ElseIf (udtShell.SsMove > 0.0#) Then
            FHem = FHem + (udtShell.SsMove / 2.0#)
            BHem = BHem - (udtShell.SsMove / 2.0#)
        ElseIf (udtShell.SsMove < 0.0#) Then
            FHem = FHem + (udtShell.SsMove / 2.0#)
            BHem = BHem + Math.Abs(udtShell.SsMove / 2.0#)
        End If
        ' The pant uptake divides each share by the dart count plus one. The extra share is taken
        ' at the centre line in the branch below.
        CalcSloperPantDartUptake(FDart, BDart, SDart)
        Select Case giGarmentType
            Case 5 'Bodysuit sloper
                ' For type 5 the centres are not moved by the dart share, and each side waist is
                ' pulled in by a fixed 3/4 instead of SDart.
                CfWaistPt.X = 0.0#
                CfWaistPt.Y = gdSideseam
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = gdSideseam
                FSideWaist.X = -(FHip - (3.0# / 4.0#))
                FSideWaist.Y = gdSideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - (3.0# / 4.0#)))
                BSideWaist.Y = gdSideseam
                'Get the point of the Crotchline
                Crotch = gdCrotchDepth + udtShell.CrotchEase
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                ' For type 5 the mid hip points sit on the centre lines at half the hip depth.
                FMidHip.X = 0.0#
                FMidHip.Y = gdSideseam - (udtShell.HipDepth / 2.0#)
                BMidHip.X = -gdBodyWidth
                BMidHip.Y = gdSideseam - (udtShell.HipDepth / 2.0#)
            Case Else
                ' The centre waist points move inward by one dart share, matching the extra share
                ' the uptake reserves.
                CfWaistPt.X = -FDart
                CfWaistPt.Y = CFront
                CbWaistPt.X = -(gdBodyWidth - BDart)
                CbWaistPt.Y = CBack
                FSideWaist.X = -(FHip - SDart)
                FSideWaist.Y = Sideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
                BSideWaist.Y = Sideseam
                'Get the point of the Crotchline
                Crotch = gdCrotchDepth + udtShell.CrotchEase
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                FMidHip.X = 0.0#
                FMidHip.Y = FSideWaist.Y - udtShell.HipDepth
                ' The back mid hip starts on the shifted centre line at full hip depth.
                BMidHip.X = CbWaistPt.X
                BMidHip.Y = BSideWaist.Y - udtShell.HipDepth
        End Select

        FSideHip.X = -FHip
        FSideHip.Y = (FSideWaist.Y - udtShell.HipDepth)
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = (BSideWaist.Y - udtShell.HipDepth)
        'for the length of the front and back sloper for the back and front waistline
        'Stretch or ease the waist band length to equal that of the ShHipLine length
        'The waist line is easied to the SsLine
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)
        ' Pants apply any non-zero drop, so a negative value moves the point the opposite way. The
        ' centre drops go toward the mid hip points.
        If Not udtShell.CfDrop = 0.0# Then
            Locate(CfWaistPt, FMidHip, udtShell.CfDrop, CfWaistPt)
        End If
        If Not udtShell.CbDrop = 0.0# Then
            Locate(CbWaistPt, BMidHip, udtShell.CbDrop, CbWaistPt)
        End If

        If Not udtShell.SsDrop = 0.0# Then
            Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
        End If

        'Calculation for the sloper
        Select Case giGarmentType
            Case 5 'Bodysuit sloper
                ' For type 5 the mid crotch points are placed by Locate with -1/4 from the mid
                ' hip, the sign being the opposite of the one used for the dart legs.
                Locate(FMidHip, CfWaistPt, -(1.0# / 4.0#), FMidCrotch)
                Locate(BMidHip, CbWaistPt, -(1.0# / 4.0#), BMidCrotch)
            Case Else
                ' The waist lengths are measured with the dart intakes removed, for comparison
                ' with the target quarters.
                FWaistLen = ShellCalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
                BWaistLen = ShellCalcBackWaistLength(CbWaistPt, BSideWaist, BDart)
                If Not (FWaistLen = FWaist And BWaistLen = BWaist) Then
                    'Adjusting waist
                    If udtShell.NumFWaistDarts > 0 Then
                        ' Any difference is shared over the front darts. Example: length 8.0
                        ' against FWaist 7.25 with one dart adds 0.75.
                        FDart = FDart + ((FWaistLen - FWaist) / udtShell.NumFWaistDarts)
                    Else
                        'Added in on 18th & March is 15th & 23rd May 2001
                        FDart = FWaistLen - FWaist
                        ' With no front darts the whole difference becomes FDart and is taken off
                        ' at centre front.
                        CfWaistPt.X = CfWaistPt.X - FDart
                    End If
                    ' With no back darts the back waist is left unadjusted.
                    If udtShell.NumBWaistDarts > 0 Then
                        BDart = BDart + ((BWaistLen - BWaist) / udtShell.NumBWaistDarts)
                    End If
                End If
                'Calculate from the Ss to the hip using the following lines
                Locate(FSideHip, FMidHip, FHip, FMidHip)
                Locate(FMidHip, CfWaistPt, -(1.0# / 4.0#), FMidCrotch)
                Locate(BSideHip, BMidHip, BHip, BMidHip)
                Locate(BMidHip, CbWaistPt, -(1.0# / 4.0#), BMidCrotch)
                FMidHip.X = FMidHip.X + udtShell.FCrotchWidth
                FMidHip.Y = FMidHip.Y + udtShell.FCrotchHeight
                BMidHip.X = BMidHip.X + udtShell.BCrotchWidth
                BMidHip.Y = BMidHip.Y + udtShell.BCrotchHeight

                FMidCrotch.X = FMidCrotch.X + udtShell.FCrotchWidth
                FMidCrotch.Y = FMidCrotch.Y + udtShell.FCrotchHeight
                BMidCrotch.X = BMidCrotch.X + udtShell.BCrotchWidth
                BMidCrotch.Y = BMidCrotch.Y + udtShell.BCrotchHeight
        End Select

    End Sub

    '=============================================================================
    '=============================================================================
    Friend Function ShellCalcFrontWaistLength(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FDart As Double) As Double
        ' Returns the front waist length from centre front to the side with the dart intakes left
        ' out. It handles 0 to 3 front darts and returns 0 for any other count. The darts run
        ' toward negative X.
        Dim FWaistLen As Double, dFDPt, dFRDPt, dFLDPt, dFRDrt, dFLDrt As Point2d
        Dim dMidDart1, dDartPt1, dFRDrt1, dFLDrt1 As Point2d
        ' This is the far leg of the first dart, and LegLength is a third of the remaining run to
        ' the side waist.
        dFDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition + FDart)
        dFDPt.Y = CfWaistPt.Y
        LegLength = LINELENGTH(dFDPt, FSideWaist) / 3
        Select Case udtShell.NumFWaistDarts
            Case 0
                FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
            Case 1
                dFRDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition)
                dFRDPt.Y = CfWaistPt.Y
                dFLDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition + FDart)
                dFLDPt.Y = CfWaistPt.Y
                WaistLen1 = LINELENGTH(CfWaistPt, dFRDPt)
                WaistLen2 = LINELENGTH(dFLDPt, FSideWaist)
                FWaistLen = WaistLen1 + WaistLen2
            Case 2
                dFRDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition)
                dFRDPt.Y = CfWaistPt.Y
                dFLDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition + FDart)
                dFLDPt.Y = CfWaistPt.Y
                ' The second dart is centred LegLength from the first dart toward the side, with
                ' legs at half the dart width on either side of that centre.
                Locate(dFDPt, FSideWaist, LegLength, dMidDart1)
                Locate(dMidDart1, dFDPt, FDart / 2.0#, dFRDrt)
                Locate(dMidDart1, dFDPt, -FDart / 2.0#, dFLDrt)
                WaistLen1 = LINELENGTH(CfWaistPt, dFRDPt)
                WaistLen2 = LINELENGTH(dFLDPt, dFRDrt)
                WaistLen3 = LINELENGTH(dFLDrt, FSideWaist)
                FWaistLen = WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                dFRDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition)
                dFRDPt.Y = CfWaistPt.Y
                dFLDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition + FDart)
                dFLDPt.Y = CfWaistPt.Y
                Locate(dFDPt, FSideWaist, LegLength, dMidDart1)
                Locate(dMidDart1, dFDPt, FDart / 2.0#, dFRDrt)
                Locate(dMidDart1, dFDPt, -FDart / 2.0#, dFLDrt)
                ' The third dart is centred LegLength in from the side waist, so the three darts
                ' split the run into equal thirds.
                Locate(FSideWaist, dFDPt, LegLength, dDartPt1)
                Locate(dDartPt1, dFDPt, FDart / 2.0#, dFRDrt1)
                Locate(dDartPt1, dFDPt, -FDart / 2.0#, dFLDrt1)
                ' Each segment joins the outer leg of one dart to the inner leg of the next, so
                ' the dart widths themselves are not counted.
                WaistLen1 = LINELENGTH(CfWaistPt, dFRDPt)
                WaistLen2 = LINELENGTH(dFLDPt, dFRDrt)
                WaistLen3 = LINELENGTH(dFLDrt, dFRDrt1)
                WaistLen4 = LINELENGTH(dFLDrt1, FSideWaist)
                FWaistLen = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select
        Return FWaistLen
    End Function

    '=============================================================================
    '=============================================================================
    Friend Function ShellCalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double
        ' Mirrors the front, but the back darts run toward positive X from back centre. A count
        ' outside 1 to 3 leaves the length at 0.
        Dim BWaistLen As Double, dBDPt, dBRDPt, dBLDPt, dBRDrt, dBLDrt As Point2d
        Dim dMidDart1, dDartPt1, dBRDrt1, dBLDrt1 As Point2d
        dBDPt.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        dBDPt.Y = CbWaistPt.Y
        LegLength = LINELENGTH(dBDPt, BSideWaist) / 3
        Dim RDartLen, LDartLen As Double
        Dim dBDartPt As Point2d
        Select Case udtShell.NumBWaistDarts
            Case 0
            Case 1
                dBRDPt.X = CbWaistPt.X + (udtShell.BDartPosition)
                dBRDPt.Y = CbWaistPt.Y
                dBLDPt.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                dBLDPt.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, dBRDPt)
                WaistLen2 = LINELENGTH(dBLDPt, BSideWaist)
                BWaistLen = WaistLen1 + WaistLen2
            Case 2
                Locate(dBDPt, BSideWaist, LegLength, dMidDart1)
                Locate(dMidDart1, dBDPt, -BDart / 2.0#, dBRDrt)
                Locate(dMidDart1, dBDPt, BDart / 2.0#, dBLDrt)
                dBDartPt.X = dMidDart1.X
                ' The dart point sits LBDartLength below the centre waist, directly under the dart
                ' centre.
                dBDartPt.Y = CbWaistPt.Y - (udtShell.LBDartLength)
                RDartLen = LINELENGTH(dBRDrt, dBDartPt)
                LDartLen = LINELENGTH(dBLDrt, dBDartPt)
                ' The difference between the two leg lengths is applied with Locate so that this
                ' leg ends up as long as the other one.
                RDartLen = LDartLen - RDartLen
                Locate(dBRDrt, dBDartPt, -RDartLen, dBRDrt)
                dBRDPt.X = CbWaistPt.X + (udtShell.BDartPosition)
                dBRDPt.Y = CbWaistPt.Y
                dBLDPt.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                dBLDPt.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, dBRDPt)
                WaistLen2 = LINELENGTH(dBLDPt, dBLDrt)
                WaistLen3 = LINELENGTH(dBRDrt, BSideWaist)
                BWaistLen = WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                Locate(dBDPt, BSideWaist, LegLength, dMidDart1)
                Locate(dMidDart1, dBDPt, -BDart / 2.0#, dBRDrt)
                Locate(dMidDart1, dBDPt, BDart / 2.0#, dBLDrt)
                dBDartPt.X = dMidDart1.X
                dBDartPt.Y = CbWaistPt.Y - (udtShell.LBDartLength)
                RDartLen = LINELENGTH(dBRDrt, dBDartPt)
                LDartLen = LINELENGTH(dBLDrt, dBDartPt)
                RDartLen = LDartLen - RDartLen
                Locate(dBRDrt, dBDartPt, -RDartLen, dBRDrt)
                ' The third back dart is placed LegLength in from the side and is not trued like
                ' the second one.
                Locate(BSideWaist, dBDPt, LegLength, dDartPt1)
                Locate(dDartPt1, BSideWaist, -BDart / 2.0#, dBRDrt1)
                Locate(dDartPt1, BSideWaist, BDart / 2.0#, dBLDrt1)
                dBRDPt.X = CbWaistPt.X + (udtShell.BDartPosition)
                dBRDPt.Y = CbWaistPt.Y
                dBLDPt.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                dBLDPt.Y = CbWaistPt.Y
                ' The sum skips every dart opening, giving the sewn back waist.
                WaistLen1 = LINELENGTH(CbWaistPt, dBRDPt)
                WaistLen2 = LINELENGTH(dBLDPt, dBLDrt)
                WaistLen3 = LINELENGTH(dBRDrt, dBRDrt1)
                WaistLen4 = LINELENGTH(dBLDrt1, BSideWaist)
                BWaistLen = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select

        Return BWaistLen
    End Function

    '=============================================================================
    '=============================================================================
    Friend Sub CalcSloperPantDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim HipMSideDiff As Double
        'Hip: Waist Difference
        Select Case giGarmentType
            Case 5 'Bodysuit sloper
                ' Type 5 uses the body waist and all other garments use LowWaist, each against the
                ' eased hip, halved to give one side.
                HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2.0#)
            Case Else
                HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtShell.LowWaist + udtShell.WaistEase) / 2.0#)
        End Select

        Dim dFrontDartPct As Double, dBackDartPct As Double, dSideDartPct As Double
        ' The split is 30/30/40 when there is no side move. A negative SsMove gives 40/20/40 and a
        ' positive one 20/40/40, front/back/side.
        If udtShell.SsMove = 0.0# Then
            dFrontDartPct = 0.3
            dBackDartPct = 0.3
            dSideDartPct = 0.4
        ElseIf udtShell.SsMove < 0.0# Then
            dFrontDartPct = 0.4
            dBackDartPct = 0.2
            dSideDartPct = 0.4
        ElseIf udtShell.SsMove > 0.0# Then
            dFrontDartPct = 0.2
            dBackDartPct = 0.4
            dSideDartPct = 0.4
        End If

        ' Example: a difference of 5.5 with one front dart and no SsMove gives 5.5 × 0.3 / 2 =
        ' 0.825. SDart gives 5.5 × 0.4 / 2 = 1.1. All values are rounded to three places.
        FDart = Math.Round(((HipMSideDiff * dFrontDartPct) / (udtShell.NumFWaistDarts + 1)), 3)
        BDart = Math.Round(((HipMSideDiff * dBackDartPct) / (udtShell.NumBWaistDarts + 1)), 3)
        SDart = Math.Round(((HipMSideDiff * dSideDartPct) / 2.0), 3)
    End Sub

    Friend Sub CalcSloperSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim HipMSideDiff As Double
        'Hip: Waist Difference
        Select Case giGarmentType
            Case 5  'Bodysuit sloper
                HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2.0#)
            Case Else
                ' The skirt follows the same hip-minus-waist rule, and for type 5 it uses the body
                ' waist.
                HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtShell.LowWaist + udtShell.WaistEase) / 2.0#)
        End Select
        Dim dFrontDartPct As Double, dBackDartPct As Double, dSideDartPct As Double
        If udtShell.SsMove = 0.0# Then
            dFrontDartPct = 0.3
            dBackDartPct = 0.3
            dSideDartPct = 0.4
        ElseIf udtShell.SsMove < 0.0# Then
            dFrontDartPct = 0.4
            dBackDartPct = 0.2
            dSideDartPct = 0.4
        ElseIf udtShell.SsMove > 0.0# Then
            dFrontDartPct = 0.2
            dBackDartPct = 0.4
            dSideDartPct = 0.4
        End If
        ' Unlike the pants, the share is divided by the dart count alone, so no share is reserved
        ' for the centre line. Example: 5.5 × 0.3 / 1 gives 1.65.
        FDart = Math.Round(((HipMSideDiff * dFrontDartPct) / udtShell.NumFWaistDarts), 3)
        BDart = Math.Round(((HipMSideDiff * dBackDartPct) / udtShell.NumBWaistDarts), 3)
        SDart = Math.Round(((HipMSideDiff * dSideDartPct) / 2.0), 3)

    End Sub

End Module
