' modArmholeCalculations: 007's drafts call DrawFrontArmhole with 7 arguments and take 013's women's routine (linked),
' which draws the lower arc from the ArmscyeBottom it is given, its middle point found as 007's own
' DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth) finds it. As in 006's first-commit 7-argument routine, the Armscye
' dart (5) keeps its lower leg, so it opens the armhole; the other darts start the lower arc where the upper one ends,
' as the children's routine 007 took before did (007's cowl fronts turn ArmscyeBottom alone).
Partial Module modArmholeCalculations

    Friend Sub DrawFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal dFChest As Double, ByRef FArmDepth As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)

        Select Case udtStyle.ArmholeType
            Case 1, 2, 4
                If udtStyle.FDarts <> 5 Then
                    ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y
                End If
        End Select
        GetFrontLowerArmholePoint(ArmscyeBottom, FArmDepth, LArmMid)
        DrawFrontArmhole(NeckPt, ShoulderPt, dFChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

    End Sub

End Module
