' modSheathWaistDarts fields that the 005 routines linked into 006 use and its own modSheathWaistDarts does not declare.
Partial Module modSheathWaistDarts
    Dim CbWaistPt As modStructures.Point2d

End Module
