''' <summary>
''' Builds the quarter-pattern reference points of a skirt: centre front at X 0, centre back at X
''' -gdBodyWidth, and side waist and side hip points between them, measured down from Y FinLength.
''' Dresses (giGarmentType 3) take their widths from the chest, hip and waist helpers. Knit skirts
''' derive them from circumference plus ease over four, scaled by stretch reduction, then apply the
''' waist fit, the side seam shift and the waist drops. The private fields hold hip, chest and
''' length values across these steps and keep them between calls.
''' </summary>
Module modCalcSkirtDarts

    Private FHip As Double
    Private BHip As Double
    Private Sideseam As Double
    Private CFront As Double, CBack As Double
    Private dpP0 As modStructures.Point2d
    Private FChest As Double
    Private BChest As Double

    Friend Sub GetDressSkirtDimensions(ByRef FSideWaist As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef CfWaistPt As modStructures.Point2d, ByRef CbWaistPt As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d, ByRef FWaist As Double, ByRef BWaist As Double)

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        Call GetWaist(FWaist, BWaist)
        Sideseam = udtSetting.FinLength
        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.FinLength
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = udtSetting.FinLength
        Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        FSideWaist.Y = udtSetting.FinLength
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        BSideWaist.Y = udtSetting.FinLength
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        ' Back points are measured from centre back toward the front: with gdBodyWidth 20 and BHip
        ' 9.5 the back side hip lies at X -10.5.
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = FSideWaist.Y - udtSetting.HipDepth

    End Sub

    Friend Sub GetKnitSkirtDimensions(ByRef CfWaistPt As modStructures.Point2d, ByRef CbWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d, ByRef FWaist As Double, ByRef BWaist As Double)

        If giGarmentType = 3 Then
            ' The dress path returns here, so the centre and side waist drops below are never
            ' applied to dresses.
            Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist)
            Exit Sub
        End If
        '   Find the front and back waist width based upon the low hip waist measure and any ease
        '   divided by 4 because a quarter bodice is being drawn, or half of the finished Waist

        If udtSetting.LowWaist = 0.0# Then udtSetting.LowWaist = udtMeas.WaistCir
        Sideseam = udtSetting.FinLength
        ' With LowWaist 30, WaistEase 2 and StretchReduction 0.9, each quarter waist is (32 / 4) *
        ' 0.9 = 7.2.
        FWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
        BWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        '   Add the fit factor
        Select Case udtStyle.WaistFit
            Case 2
                ' Fit 2 moves the waist halfway to the hip, fit 3 makes it equal to the hip, and
                ' any other value leaves it as computed.
                FWaist = FWaist + (FHip - FWaist) / 2
                BWaist = BWaist + (BHip - BWaist) / 2
            Case 3
                FWaist = FHip
                BWaist = BHip
        End Select
        ' Both branches add SSMove to the front and take it from the back, so SSMove -0.5 narrows
        ' the front by 0.5 and widens the back by 0.5, keeping the total unchanged.
        If udtSetting.SSMove > 0.0# Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0.0# Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist + Math.Abs(udtSetting.SSMove)
        End If
        ' The hips shift by the same amount after the fit step, so a fit 3 waist still matches its
        ' hip.
        If udtSetting.SSMove > 0.0# Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0.0# Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip + Math.Abs(udtSetting.SSMove)
        End If
        '   Calculate the skirts' finished lengths
        CFront = udtSetting.FinLength
        CBack = udtSetting.FinLength
        Sideseam = udtSetting.FinLength
        ' The shifted hips are copied into the globals gdFrontHip and gdBackHip.
        gdFrontHip = FHip
        gdBackHip = BHip
        CfWaistPt.X = 0
        CfWaistPt.Y = CFront
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = CBack
        FSideWaist.X = -FWaist
        FSideWaist.Y = Sideseam
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = Sideseam
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        If udtSetting.CfDrop <> 0.0# Then
            CfWaistPt.X = 0
            ' A drop lowers the centre waist point by that amount while X stays on the centre
            ' line.
            CfWaistPt.Y = CFront - udtSetting.CfDrop
        End If
        If udtSetting.CbDrop <> 0.0# Then
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = CBack - udtSetting.CbDrop
        End If
        ' With no side seam drop the routine ends here, leaving the side waist points at full
        ' length.
        If udtSetting.SsDrop = 0.0# Then GoTo 999
        Select Case udtStyle.WaistFit
            Case 3
                ' A fit 3 waist matches its hip, so the side runs straight and the point moves
                ' along that line; other fits move it along an arc through a point 0.25 above the
                ' hip.
                Call Locate(FSideWaist, FSideHip, udtSetting.SsDrop, FSideWaist)
                Call Locate(BSideWaist, BSideHip, udtSetting.SsDrop, BSideWaist)

            Case Else
                dpP0.X = FSideHip.X
                dpP0.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)
                dpP0.X = BSideHip.X
                dpP0.Y = BSideHip.Y + 0.25
                Call LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
        End Select
999:
    End Sub

End Module
