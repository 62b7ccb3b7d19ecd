' modArmholeCalculations fields that the 005 routines linked into 013 use and its own modArmholeCalculations does not declare.
Partial Module modArmholeCalculations
    Dim UarmMid As Point2d
    Dim LArmMid As Point2d
    Dim BNeckPt As Point2d
    Dim dpP1 As Point2d

End Module
