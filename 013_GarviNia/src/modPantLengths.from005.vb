' modPantLengths fields that the 005 routines linked into 013 use and its own modPantLengths does not declare.
Partial Module modPantLengths
    Dim Int1 As Point2D

End Module
