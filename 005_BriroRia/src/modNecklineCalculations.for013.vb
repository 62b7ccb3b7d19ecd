' modNecklineCalculations routines of modNecklineCalculations.vb that 013 also compile (linked).

Partial Module modNecklineCalculations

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
