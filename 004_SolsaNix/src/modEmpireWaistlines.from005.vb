' modEmpireWaistlines fields that the 005 routines linked into 004 use and its own modEmpireWaistlines does not declare.
Partial Module modEmpireWaistlines
    Dim FMidSideWaist As Point2d

End Module
