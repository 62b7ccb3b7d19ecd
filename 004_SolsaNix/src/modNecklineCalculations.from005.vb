' modNecklineCalculations fields that the 005 routines linked into 004 use and its own modNecklineCalculations does not declare.
Partial Module modNecklineCalculations
    Dim FShRise As Double

End Module
