' Pieces DrawPants, DrawActivewear, DrawSleeve and DrawAccessories (modPatterns) call that no part
' holds, drafted from the routines beside them.
Module modBLBPatterns

    ''' <summary>Booty shorts: the classic slack front drafted at the shorts length (udtDefault.PantShortsLen).</summary>
    Friend Sub BootyShortsFront()
        Dim dLength As Double = udtSetting.PantsFinLength
        udtSetting.PantsFinLength = udtDefault.PantShortsLen
        Call SlacksFront()
        udtSetting.PantsFinLength = dLength
    End Sub

    ''' <summary>Booty shorts: the classic slack back drafted at the shorts length.</summary>
    Friend Sub BootyShortsBack()
        Dim dLength As Double = udtSetting.PantsFinLength
        udtSetting.PantsFinLength = udtDefault.PantShortsLen
        Call SlacksBack()
        udtSetting.PantsFinLength = dLength
    End Sub

    ''' <summary>Leggings: the one-piece leg with no side seam and elastic waist (front and back in one).</summary>
    Friend Sub NoSideseamTightsFront()
        Call NoSideseamElasticSlacksFront()
    End Sub

    ''' <summary>The raglan sleeve of the style's raglan choice (1 one piece, 2 two piece, 3 no dart), as 010's DrawSleeve picks it.</summary>
    Friend Sub RaglanSleeve()
        Select Case udtStyle.RaglanStyle
            Case 2 : RaglanTwoPieceSleeve()
            Case 3 : RaglanNoDartSleeve()
            Case Else : RaglanOnePieceSleeve()
        End Select
    End Sub

    ''' <summary>
    ''' Yoga mat bag: a tube udtAccess.Circum around and udtAccess.Height long with a drawstring casing
    ''' 1 to 1.5 below the top (as DrawstringBag), and a round base of the same circumference.
    ''' </summary>
    Friend Sub YogaBag()
        Dim P0, P1 As Point2d
        Dim dW As Double = udtAccess.Circum
        Dim dH As Double = udtAccess.Height
        Dim dR As Double = udtAccess.Circum / (2 * Math.PI)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        P0.X = 0 : P0.Y = dH : P1.X = dW : P1.Y = dH
        AddLineBP(P0, P1)
        P0.X = 0 : P0.Y = 0 : P1.X = 0 : P1.Y = dH
        AddLineBP(P0, P1)
        P0.X = dW : P0.Y = dH : P1.X = dW : P1.Y = 0
        AddLineBP(P0, P1)
        P0.X = dW : P0.Y = 0 : P1.X = 0 : P1.Y = 0
        AddLineBP(P0, P1)
        P0.X = 0 : P0.Y = dH - 1 : P1.X = dW : P1.Y = dH - 1
        DrawMarkings(P0, P1)
        P0.X = 0 : P0.Y = dH - 1.5 : P1.X = dW : P1.Y = dH - 1.5
        DrawMarkings(P0, P1)
        P0.X = dW / 2 : P0.Y = dH / 2 : gsPieceName = "Yoga Mat Bag" : DrawText(P0, 100)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        P0.X = dW / 2 : P0.Y = -(dR + 2)
        P1.X = P0.X + dR : P1.Y = P0.Y
        AddCircleBP(P0, P1)
        gsPieceName = "Yoga Mat Bag Base" : DrawText(P0, 104)
    End Sub
End Module

' The front/back sketches of the two bodywear screens 005's sketches do not cover, placed as 005's
' modChildrenDrawings places the swimwear and toddler sketches (symbols "Foundation<style>",
' "Activewear<style>" and their "Back" views).
Partial Module modChildrenDrawings
    Friend Sub GetFoundationDrawing()
        DrawStyleSketch("Foundation")
    End Sub

    Friend Sub GetActivewearDrawing()
        DrawStyleSketch("Activewear")
    End Sub
End Module
