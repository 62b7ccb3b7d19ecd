' modSheathHemlineShapes fields that the 005 routines linked into 013 use and its own modSheathHemlineShapes does not declare.
Partial Module modSheathHemlineShapes
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private LDartPoint As Point2d
    Private HemAllowance As Double
    Private LegLength As Double
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private FArmDepth As Point2d
    Private Int1 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private P5 As Point2d

End Module
