' modSheathHemlineShapes routines of modSheathHemlineShapes.vb that 010, 013 also compile each (linked).
Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSheathHemlineShapes

    ''' <summary>
    ''' Draws a dartless shirt-tail hem for the front and the back. Each runs straight out from the
    ''' centre for a third of the hip width, then follows two arcs rising to a corner 3 above the
    ''' fin length at the hip plus ease, then draws the side seam up to the side waist point. Both
    ''' set the shared fin length and reuse the module points dpP0 to dpP2.
    ''' </summary>
    Friend Sub ShirtTailHemFront(ByRef FSideWaist As Point2d, _
                                 ByVal FHip As Double)

        FrontFinLength = -udtSetting.FinLength
        Dim ChestAdjust As Double
        If udtStyle.WaistFit <> 3 Then ChestAdjust = 0.5 'Adjustment for semi-fit and loose fit
        ' Example: FinLength 20, CfExtension 1 and FHip 9 put the centre hem at Y -21, run
        ' straight to X -3, arc to (-6.03, -18.5), then arc to (-9.5, -17) when the waist is not
        ' fitted.
        dpP0.X = 0
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = -(FHip / 3)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(FHip / 3)
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = -((FHip / 3) + 0.25)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        dpP2.X = -(FHip * 0.67)
        dpP2.Y = FrontFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(FHip * 0.67)
        dpP0.Y = FrontFinLength + 1.5
        dpP1.X = -(FHip * 0.75)
        dpP1.Y = FrontFinLength + 2
        dpP2.X = -(FHip + ChestAdjust)
        dpP2.Y = FrontFinLength + 3
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -(FHip + ChestAdjust)
        dpP1.Y = FrontFinLength + 3
        AddLineBP(FSideWaist, dpP1)
    End Sub

    Friend Sub ShirtTailHemBack(ByRef BSideWaist As Point2d, _
                                ByRef BHip As Double)

        ' CbExtension is already in BackFinLength and is subtracted again for the centre-back hem.
        ' That hem therefore sits at -(FinLength + 2 × CbExtension), while the side corner sits at
        ' BackFinLength + 3.
        BackFinLength = -(udtSetting.FinLength + udtSetting.CbExtension)
        Dim ChestAdjust As Double
        If udtStyle.WaistFit <> 3 Then ChestAdjust = 0.5 'Adjustment for semi-fit and loose fit
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth - BHip / 3)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - BHip / 3)
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth - (BHip / 3) - 0.25)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        dpP2.X = -(gdBodyWidth - (BHip * 0.67))
        dpP2.Y = BackFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(gdBodyWidth - (BHip * 0.67))
        dpP0.Y = BackFinLength + 1.5
        dpP1.X = -(gdBodyWidth - BHip * 0.75)
        dpP1.Y = BackFinLength + 2
        dpP2.X = -(gdBodyWidth - (BHip + ChestAdjust))
        dpP2.Y = BackFinLength + 3
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -(gdBodyWidth - (BHip + ChestAdjust))
        dpP1.Y = BackFinLength + 3
        AddLineBP(BSideWaist, dpP1)
    End Sub

End Module
