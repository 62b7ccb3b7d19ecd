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

End Module
