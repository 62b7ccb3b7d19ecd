' modChildrenDrawings fields that the 005 routines linked into 013 use and its own modChildrenDrawings does not declare.
Partial Module modChildrenDrawings
    Private dpP0 As New modStructures.Point2d

End Module
