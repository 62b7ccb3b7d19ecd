' modWaistlines fields that the 005 routines linked into 004 use and its own modWaistlines does not declare.
Partial Module modWaistlines
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim FExtension As Double
    Dim BExtension As Double
    Dim bReturnVal As Boolean

End Module
