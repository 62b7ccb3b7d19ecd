' modWaistCasings fields that the 005 routines linked into 004 use and its own modWaistCasings does not declare.
Partial Module modWaistCasings
    Dim FFacingPt As modStructures.Point2d
    Dim dAngle As Double
    Dim LegLength As Double
    Dim BFacingPt As modStructures.Point2d

End Module
