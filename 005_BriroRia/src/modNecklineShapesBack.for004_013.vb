' modNecklineShapesBack routines of modNecklineShapesBack.vb that 004, 013 also compile each (linked).
Option Strict Off
Option Explicit On
Imports BriroRia.GeneralizedCurve

Partial Module modNecklineShapesBack

    Friend Sub DrawCenterBackBoxPleat(ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d, ByVal HemAllowance As Double)
        ' The pleat top lies half of PleatWidth left of the center back; with PleatWidth 2 it is
        ' at CbNeckPt.X - 1. For necklines 1 and 17 without a back yoke, it also sits 0.25 above
        ' the neck.
        Select Case udtStyle.BNeckline
            Case 1, 17
                gdpCbPleatAtNeck.X = CbNeckPt.X - (udtSetting.PleatWidth / 2)
                If udtStyle.BYoke Then
                    gdpCbPleatAtNeck.Y = CbNeckPt.Y
                Else
                    gdpCbPleatAtNeck.Y = CbNeckPt.Y + 0.25
                End If
            Case Else
                gdpCbPleatAtNeck.X = CbNeckPt.X - (udtSetting.PleatWidth / 2)
                gdpCbPleatAtNeck.Y = CbNeckPt.Y
        End Select

        'draw center back

        If udtStyle.BYoke = False Then
            ' Without a yoke, the neck edge from the center back to the pleat top is drawn: as arc
            ' markings through a point 0.25 left of the neck for necklines 1 and 17, and as
            ' straight markings for other necklines.
            Select Case udtStyle.BNeckline

                Case 1, 17
                    dpP1.X = CbNeckPt.X - 0.25
                    dpP1.Y = CbNeckPt.Y
                    DrawArcMarkings(CbNeckPt, dpP1, gdpCbPleatAtNeck)
                Case Else
                    DrawMarkings(CbNeckPt, gdpCbPleatAtNeck)
            End Select
        End If
        ' The center back line is drawn at the pleat X, from the pleat top straight down to hem
        ' level.
        dpP1.X = gdpCbPleatAtNeck.X
        dpP1.Y = CbHem.Y
        DrawCB(gdpCbPleatAtNeck, dpP1)

        'Pleat Hem

        If udtSetting.SeamAll = 0 Then
            ' With no seam allowance, only a hem line across the pleat width is drawn.
            dpP1.X = gdpCbPleatAtNeck.X
            dpP1.Y = CbHem.Y
            DrawHemline(CbHem, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then


            ' With a seam allowance, the neck seam is offset upward by SeamAll: as an arc for
            ' necklines 1 and 17, and otherwise as a horizontal plus a drop to the pleat top.
            Select Case udtStyle.BNeckline
                Case 1, 17
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
                    dpP1.X = CbNeckPt.X - 0.25
                    dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                    DrawArcMarkings(gdpCbPleatAtNeck, dpP1, dpP0)
                Case Else
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll    'back neck seam
                    dpP1.X = gdpCbPleatAtNeck.X
                    dpP1.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                    DrawMarkings(dpP0, dpP1)
                    dpP0.X = gdpCbPleatAtNeck.X
                    dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                    DrawMarkings(dpP0, gdpCbPleatAtNeck)
            End Select
            ' Hem shapes 1, 4 and 6 use HemAllowance and draw only when there is no treatment;
            ' every other shape uses SeamAll whatever the treatment. Example: HemAllowance 1.5 and
            ' CbHem.Y -20 put the seam at Y = -21.5.
            Select Case udtStyle.HemShape
                Case 1, 4, 6
                    If udtStyle.HemlineTreatment = 0 Then
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        'draw center front top of hem - seam allowance
                        dpP0.X = gdpCbPleatAtNeck.X
                        dpP0.Y = CbHem.Y
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                Case Else
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = CbHem.Y - udtSetting.SeamAll
                    dpP1.X = gdpCbPleatAtNeck.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    DrawHemlineSeam(dpP0, dpP1)
                    'draw center front top of hem - seam allowance
                    dpP0.X = gdpCbPleatAtNeck.X
                    dpP0.Y = CbHem.Y
                    dpP1.X = gdpCbPleatAtNeck.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If
    End Sub

End Module
