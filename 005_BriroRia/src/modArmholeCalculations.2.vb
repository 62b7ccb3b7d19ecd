' The modArmholeCalculations routine of modArmholeCalculations.vb that 007 does not compile (it takes 013's, whose back
' armhole opens at the back Armscye dart 007's shoulder line draws): moved here as it stands.
Partial Module modArmholeCalculations

    Friend Sub DrawUpperBackArmhole(ByVal ShoulderPt As Point2d, ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d)

        ' Neckline style 16 takes precedence over every sleeve and armhole setting. The upper back
        ' armhole becomes a straight line from the stored point gdpBArmscyeInt to ArmscyeTop, and
        ' ShoulderPt and UarmMid go unused.
        Select Case udtStyle.BNeckline
            Case Is = 16
                AddLineBP(gdpBArmscyeInt, ArmscyeTop)
                gdBArmTop = LINELENGTH(gdpBArmscyeInt, ArmscyeTop)
            Case Else
                If udtStyle.SleeveStyle = 16 Then
                    Locate(ShoulderPt, gdpBNeckPt, -3, P0)
                    Locate(P0, ShoulderPt, 1 / 2, P1)
                    LinePt(P0, P1, 1 / 2, gdRAngle, P0)
                    Locate(P0, ShoulderPt, 1 / 4, P1)
                    P1.Y = P1.Y + 0.05
                    ' Two arcs leave the same point, one ending at ShoulderPt and one at
                    ' ArmscyeTop, with their middle points nudged 0.05 up and 0.05 down. Only the
                    ' second arc's length goes into gdBArmTop.
                    AddArcBP(P0, P1, ShoulderPt)
                    Locate(P0, ArmscyeTop, 1 / 4, P2)
                    P2.Y = P2.Y - 0.05
                    AddArcBP(P0, P2, ArmscyeTop)
                    gdBArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
                Else
                    ' Every listed armhole type draws the same three-point arc. Any other value
                    ' draws nothing and leaves gdBArmTop as it was, and DrawLowerBackArmhole later
                    ' adds that value into gdBArmLength.
                    Select Case udtStyle.ArmholeType
                        Case Is = 0
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                        Case Is = 1, 2, 4
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                        Case Is = 5
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                        Case Is = 3
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                    End Select
                End If
        End Select

    End Sub

End Module
