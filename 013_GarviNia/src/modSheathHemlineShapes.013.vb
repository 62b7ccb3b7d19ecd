' The 013 drafting code asks 005's GetSkirtFinLength for the four (or two) finished lengths only.
Partial Module modSheathHemlineShapes

    Friend Sub GetSkirtFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double, ByRef SideFrontFinLength As Double, ByRef SideBackFinLength As Double)
        Dim HemAllowance As Double
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
    End Sub

    Friend Sub GetSkirtFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)
        Dim SideFrontFinLength, SideBackFinLength, HemAllowance As Double
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
    End Sub

    ' The deco sheaths (modDecoSheaths, modDecoDolmanStyles) ask for their lengths by style, as
    ' SheathDecoPieWedgeFront does in its own lines: a dress length takes the waist seam's length,
    ' every other length the finished skirt length.
    Friend Sub GetFinLengthByStyle(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)
        Select Case udtStyle.ULength
            Case modDecoSheaths.DRESSLENGTH
                GetDressWaistLength(FrontFinLength, BackFinLength)
            Case Else
                GetSkirtFinLength(FrontFinLength, BackFinLength)
        End Select
    End Sub

    ' The fishtail hem shapes (modDrawHemShapes) turn their fin down to the finished length.
    Friend Sub GetFishTailFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)
        GetSkirtFinLength(FrontFinLength, BackFinLength)
    End Sub

End Module
