' modFacings fields that the 007 routines linked into 004 use and its own modFacings does not declare.
Partial Module modFacings
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d

End Module
