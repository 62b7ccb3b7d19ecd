' modArmholeCalculations routines of modArmholeCalculations.vb that 007 and 013 also compile (linked).

Partial Module modArmholeCalculations

    Friend Sub DrawFrontFlaredCutOnSleeve(ByVal ShoulderPt As Point2d, ByVal FArmDepth As Point2d)

        ' The front extends toward negative X and the back toward positive X. The arc's middle
        ' point sits 1/4 below the end of the 8-unit line.
        dpP0.X = ShoulderPt.X - 8 : dpP0.Y = ShoulderPt.Y
        AddLineBP(ShoulderPt, dpP0)

        dpP1.X = dpP0.X : dpP1.Y = dpP0.Y - 1 / 4
        AddArcBP(dpP0, dpP1, FArmDepth)

    End Sub

    Friend Sub DrawBackFlaredCutOnSleeve(ByVal ShoulderPt As Point2d, ByVal BArmDepth As Point2d)

        dpP0.X = ShoulderPt.X + 8 : dpP0.Y = ShoulderPt.Y
        AddLineBP(ShoulderPt, dpP0)

        dpP1.X = dpP0.X : dpP1.Y = dpP0.Y - 1 / 4
        AddArcBP(dpP0, dpP1, BArmDepth)

    End Sub

End Module
