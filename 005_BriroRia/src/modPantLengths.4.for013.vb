' modPantLengths routines of modPantLengths.4.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modPantLengths

    ''' <summary>
    ''' Draws the hem fold lines for a flared front leg; SideHip only gives the side seam's
    ''' direction. Each seam end is stepped SeamAll along the seam and then SeamAll sideways by
    ''' gdRAngle. The two sideways turns have opposite signs because they start from opposite ends.
    ''' </summary>
    Friend Sub DrawPantFlaredFrontHemline(ByRef SideHip As Point2d, ByRef SideHem As Point2d, ByRef CenterHem As Point2d)
        'allowance line along the hem
        Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        LinePt(SideHem, P0, udtSetting.SeamAll, gdRAngle, P0)

        'hemline line
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)

        ' The negative distance puts Int1 HemWidth beyond P0, away from P1, so the side fold
        ' segment runs outward from P0 by the hem width.
        Locate(P0, P1, -udtSetting.HemWidth, Int1)
        DrawHemlineSeam(P0, Int1)

        ' The fold curve across the hem starts SeamAll to +X of the centre hem and HemWidth lower
        ' in Y. It passes a point 0.25 to -X and ends at Int1. Example: CenterHem (0, 0), SeamAll
        ' 0.625 and HemWidth 1.5 give (0.625, -1.5) and (-0.25, -1.5).
        dpP0.X = CenterHem.X + udtSetting.SeamAll
        dpP0.Y = CenterHem.Y - udtSetting.HemWidth
        dpP1.X = CenterHem.X - 0.25
        dpP1.Y = CenterHem.Y - udtSetting.HemWidth
        DrawHemlineSeamCurve(dpP0, dpP1, Int1)

        ' Culottes also get a straight fold segment at CenterHem.X + SeamAll, running from the hem
        ' down by HemWidth.
        Select Case udtStyleText.LStyle
            Case "Culottes"
                dpP0.X = CenterHem.X + udtSetting.SeamAll
                dpP0.Y = CenterHem.Y
                dpP1.X = CenterHem.X + udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)

        End Select
    End Sub

    ''' <summary>
    ''' This back version mirrors the front one: the gdRAngle signs, the SeamAll offset and the 0.25
    ''' helper all flip sign.
    ''' </summary>
    Friend Sub DrawPantFlaredBackHemline(ByRef SideHip As Point2d, ByRef SideHem As Point2d, ByRef CenterHem As Point2d)
        'allowance line along the hem
        Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        LinePt(SideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

        'hemline line
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, gdRAngle, P1)

        Locate(P0, P1, -udtSetting.HemWidth, Int1)
        DrawHemlineSeam(P0, Int1)

        ' BClosure 1 and Culottes draw the same centre segment and curve. Any other back starts
        ' the curve at CenterHem.X itself, with no straight segment.
        Select Case udtStyle.BClosure
            Case 1
                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y
                dpP1.X = CenterHem.X - udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y - udtSetting.HemWidth
                dpP1.X = CenterHem.X + 0.25
                dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                DrawHemlineSeamCurve(dpP0, dpP1, Int1)

            Case Else
                Select Case udtStyleText.LStyle
                    Case "Culottes"
                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y
                        dpP1.X = CenterHem.X - udtSetting.SeamAll
                        dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y - udtSetting.HemWidth
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                        DrawHemlineSeamCurve(dpP0, dpP1, Int1)

                    Case Else
                        dpP0.X = CenterHem.X
                        dpP0.Y = CenterHem.Y - udtSetting.HemWidth
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - udtSetting.HemWidth
                        DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                End Select

        End Select

    End Sub

End Module
