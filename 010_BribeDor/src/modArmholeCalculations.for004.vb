' modArmholeCalculations routines of modArmholeCalculations.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On
Imports BribeDor.modFunctionCalls

Partial Module modArmholeCalculations

    ''' <summary>
    ''' Picks the front armhole shape from udtStyle.ArmholeType, draws it and keeps its length in
    ''' globals; other types draw nothing here.
    ''' </summary>
    Friend Sub DrawFrontArmhole(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d,
                                ByVal dFChest As Double, ByRef FArmDepth As Point2d)
        Select Case udtStyle.ArmholeType
            Case 3

                With ArmscyeTop
                    .X = ShoulderPt.X
                    ' Case 3 draws one arc from the shoulder through a point a quarter unit below
                    ' it to the arm depth.
                    .Y = ShoulderPt.Y - 1 / 4
                End With
                AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
                gdFArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth)

            Case 1, 2, 4

                With UArmMid
                    .X = ShoulderPt.X + 1 / 8
                    .Y = ShoulderPt.Y - 3 / 4
                End With
                With ArmscyeTop
                    .X = ShoulderPt.X + 1 / 4 - udtSetting.FChestWidth
                    ' Halfway between shoulder and arm depth, shifted by FChestLevel: shoulder Y
                    ' 10, depth Y 2, level 0 gives Y 6.
                    .Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
                End With
                ' LArmMid must be set before the lower arc uses it.
                GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)
                DrawUpperFrontArmhole(ShoulderPt, UArmMid, ArmscyeTop)
                DrawLowerFrontArmhole(ArmscyeTop, LArmMid, FArmDepth)

            Case 5

                With ShoulderPt
                    ' ShoulderPt is ByRef, so the caller gets this moved point.
                    .X = -dFChest
                    .Y = NeckPt.Y
                End With
                DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
                AddLineBP(ShoulderPt, FArmDepth)
        End Select

        ' Runs for every type, including unlisted ones.
        gdpFArmDepth.X = FArmDepth.X
        gdpFArmDepth.Y = FArmDepth.Y
    End Sub

    Friend Sub DrawUpperFrontArmhole(ByVal ShoulderPt As Point2d, ByVal UArmMid As Point2d, ByVal ArmscyeTop As Point2d)

        ' Types outside 1–4 draw nothing and leave gdFArmTop as it was.
        Select Case udtStyle.ArmholeType
            Case 1, 2, 4

                AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
                gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

            Case 3

                AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
                gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
        End Select
    End Sub

End Module
