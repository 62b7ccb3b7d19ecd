' modArmholeCalculations routines of modArmholeCalculations.vb that 004, 013 also compile each (linked).

Partial Module modArmholeCalculations

    ''' <summary>
    ''' Only types 1, 2 and 4 split the back armhole at ArmscyeTop. GetBackLowerArmholePoint runs
    ''' first because both draws read ArmscyeTop and LArmMid. The upper draw must come before the
    ''' lower one, because the lower one adds gdBArmTop into gdBArmLength.
    ''' </summary>
    Friend Sub DrawBackArmhole(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d, ByRef BArmDepth As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d)

        Select Case udtStyle.ArmholeType
            Case Is = 3
                ArmscyeTop.X = ShoulderPt.X : ArmscyeTop.Y = ShoulderPt.Y - 0.25
                AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
                gdBArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth)

            Case Is = 1, 2
                Select Case udtStyle.SleeveStyle
                    Case Is = 20 'Flared Cut On
                        DrawBackFlaredCutOnSleeve(ShoulderPt, BArmDepth)
                    Case Else
                        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
                        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                        DrawLowerBackArmhole(ArmscyeTop:=ArmscyeTop, LArmMid:=LArmMid, BArmDepth:=BArmDepth)
                End Select

            Case Is = 5
                ' Gives the back shoulder the front shoulder's length gdFShLth, level with the
                ' back neck point. ShoulderPt is ByVal, so the caller's point is unchanged.
                ShoulderPt.X = BNeckPt.X + gdFShLth : ShoulderPt.Y = BNeckPt.Y
                DrawBackShoulderLine(BNeckPt, ShoulderPt)
                AddLineBP(ShoulderPt, BArmDepth)

            Case Is = 4
                GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerBackArmhole(ArmscyeTop:=ArmscyeTop, LArmMid:=LArmMid, BArmDepth:=BArmDepth)

        End Select

        ' This runs for every armhole type, including values no case matches.
        gdpBArmDepth.X = BArmDepth.X : gdpBArmDepth.Y = BArmDepth.Y

    End Sub

End Module
