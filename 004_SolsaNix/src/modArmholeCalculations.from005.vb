' modArmholeCalculations fields that the 005 routines linked into 004 use and its own modArmholeCalculations does not declare.
Partial Module modArmholeCalculations
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim BNeckPt As Point2d

End Module
