' modLeotardLegStyles fields that the 005 routines linked into 004 use and its own modLeotardLegStyles does not declare.
Partial Module modLeotardLegStyles
    Dim CrotchPt As Point2d

End Module
