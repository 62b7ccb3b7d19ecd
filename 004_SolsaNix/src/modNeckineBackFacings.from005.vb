' modNeckineBackFacings fields that the 005 routines linked into 004 use and its own modNeckineBackFacings does not declare.
Partial Module modNeckineBackFacings
    Dim BNeckPt As Point2d
    Dim BShoulderPt As Point2d
    Dim FExtension As Double
    Dim BExtension As Double
    Dim HemAllowance As Double
    Dim BackFinLength As Double
    Dim CbNeckPt As Point2d
    Dim dpP0 As Point2d
    Dim gdpCbWaistPt As Point2d
    Dim dpP1 As Point2d

End Module
