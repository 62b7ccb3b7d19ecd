' modPantLengths fields that the 005 routines linked into 010 use and its own modPantLengths does not declare.
Partial Module modPantLengths
    Private DartPt1 As modStructures.Point2d
    Private Int1, Int2 As modStructures.Point2d

End Module
