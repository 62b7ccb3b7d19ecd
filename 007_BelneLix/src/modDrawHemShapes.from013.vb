' modDrawHemShapes fields that the 013 routines linked into 007 use and its own modDrawHemShapes does not declare.
Partial Module modDrawHemShapes
    Dim dpP0, dpP1, dpP2 As Point2d
    Dim FrontFinLength, BackFinLength As Double

End Module
