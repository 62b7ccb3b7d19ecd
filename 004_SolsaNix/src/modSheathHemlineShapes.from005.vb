' modSheathHemlineShapes fields that the 005 routines linked into 004 use and its own modSheathHemlineShapes does not declare.
Partial Module modSheathHemlineShapes
    Dim FArmDepth As Point2d

End Module
