' modSkirtLengths fields that the 005 routines linked into 010 use and its own modSkirtLengths does not declare.
Partial Module modSkirtLengths
    Private HemAllowance As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private Int1 As Point2d
    Private Int2 As Point2d

End Module
