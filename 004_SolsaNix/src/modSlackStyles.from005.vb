' modSlackStyles fields that the 005 routines linked into 004 use and its own modSlackStyles does not declare.
Partial Module modSlackStyles
    Dim dAngle As Double
    Dim DartPoint As Point2d
    Dim LeftBot As Point2d
    Dim RightBot As Point2d
    Dim SDart As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim RDart2 As Point2d
    Dim LDart2 As Point2d
    Dim DartPt2 As Point2d
    Dim RDart3 As Point2d
    Dim LDart3 As Point2d
    Dim DartPt3 As Point2d

End Module
