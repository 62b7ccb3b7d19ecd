' modArmholeCalculations routines of modArmholeCalculations.vb that 013 also compile (linked).

Partial Module modArmholeCalculations

    Friend Sub DrawFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal dFChest As Double, ByRef FArmDepth As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)

        ' Type 3 skips the upper and lower split. ArmscyeTop is placed a quarter below ShoulderPt
        ' as the arc's middle point, and the whole arc length goes straight into gdFArmLength.
        Select Case udtStyle.ArmholeType
            Case Is = 3
                ArmscyeTop.X = ShoulderPt.X : ArmscyeTop.Y = ShoulderPt.Y - 0.25
                AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
                gdFArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth)

            Case Is = 2
                ' Both FDarts branches set the same points, so the dart setting does not change
                ' this armhole.
                Select Case udtStyle.FDarts
                    Case Is = 0
                        ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y
                        LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
                    Case Else
                        ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y
                        LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
                End Select

                DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerFrontArmhole(ArmscyeBottom:=ArmscyeBottom, LArmMid:=LArmMid, FArmDepth:=FArmDepth)

            Case Is = 1
                ' ArmscyeBottom takes ArmscyeTop as it arrives, before GetFrontLowerArmholePoint
                ' runs. With the flared cut-on sleeve, no armhole arcs are drawn and no lengths
                ' are updated.
                ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y
                GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

                Select Case udtStyle.SleeveStyle
                    Case Is = 20 'Flared Cut On
                        DrawFrontFlaredCutOnSleeve(ShoulderPt, FArmDepth)
                    Case Else
                        DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                        DrawLowerFrontArmhole(ArmscyeBottom:=ArmscyeBottom, LArmMid:=LArmMid, FArmDepth:=FArmDepth)
                End Select

            Case Is = 5
                ' The shoulder is placed at X = −dFChest, level with the neck point. The armhole
                ' is a straight line to FArmDepth, and no length is recorded for it.
                ShoulderPt.X = -dFChest : ShoulderPt.Y = NeckPt.Y
                DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
                AddLineBP(ShoulderPt, FArmDepth)

            Case Is = 4
                ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y
                GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

                DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerFrontArmhole(ArmscyeBottom:=ArmscyeBottom, LArmMid:=LArmMid, FArmDepth:=FArmDepth)

        End Select

        ' This is stored for every type, even values no case matches.
        gdpFArmDepth.X = FArmDepth.X : gdpFArmDepth.Y = FArmDepth.Y

    End Sub

End Module
