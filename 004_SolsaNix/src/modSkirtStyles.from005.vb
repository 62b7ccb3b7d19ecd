' modSkirtStyles fields that the 005 routines linked into 004 use and its own modSkirtStyles does not declare.
Partial Module modSkirtStyles
    Dim FCwd As Double
    Dim BCwd As Double
    Dim dAngle As Double
    Dim BDart As Double
    Dim FDart As Double
    Dim RDart2 As Point2d
    Dim LDart2 As Point2d
    Dim DartPt2 As Point2d

End Module
