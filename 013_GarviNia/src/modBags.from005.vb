' modBags fields that the 005 routines linked into 013 use and its own modBags does not declare.
Partial Module modBags
Dim dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, dpP2 As modStructures.Point2d
Dim P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d, P3 As modStructures.Point2d, P4 As modStructures.Point2d, P10 As modStructures.Point2d
Dim LegLength As Double
Dim bReturnVal As Boolean

End Module
