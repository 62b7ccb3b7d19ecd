' modNecklineClosuresBack fields that the 005 routines linked into 004 use and its own modNecklineClosuresBack does not declare.
Partial Module modNecklineClosuresBack
    Dim P1 As modStructures.Point2d
    Dim P0 As modStructures.Point2d
    Dim P2 As modStructures.Point2d

End Module
