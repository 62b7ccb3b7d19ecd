' modSkirtHemlineShapes fields that the 005 routines linked into 013 use and its own modSkirtHemlineShapes does not declare.
Partial Module modSkirtHemlineShapes
    Private TopInt1 As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private BackFinLength As Double, HemAllowance As Double
    Private FrontFinLength As Double, SideFrontFinLength As Double, SideBackFinLength As Double

End Module
