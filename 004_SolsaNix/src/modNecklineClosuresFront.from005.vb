' modNecklineClosuresFront fields that the 005 routines linked into 004 use and its own modNecklineClosuresFront does not declare.
Partial Module modNecklineClosuresFront
    Dim LegLength As Double
    Dim P1 As modStructures.Point2d
    Dim P0 As modStructures.Point2d
    Dim dAngle As Double

End Module
