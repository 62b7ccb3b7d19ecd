' modPantLengths fields that the 005 routines linked into 006 use and its own modPantLengths does not declare.
Partial Module modPantLengths
    Dim DartPt1 As Point2D

End Module
