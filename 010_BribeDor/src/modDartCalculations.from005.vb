' modDartCalculations fields that the 005 routines linked into 010 use and its own modDartCalculations does not declare.
Partial Module modDartCalculations
    Private FWDart, BWDart As Double

End Module
