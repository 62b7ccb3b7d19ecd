' modSheathWaistDarts fields that the 013 routines linked into 007 use and its own modSheathWaistDarts does not declare.
Partial Module modSheathWaistDarts
    Dim dpP2 As Point2d

End Module
