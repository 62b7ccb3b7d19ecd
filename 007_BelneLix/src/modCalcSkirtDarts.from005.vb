' modCalcSkirtDarts fields that the 005 routines linked into 007 use and its own modCalcSkirtDarts does not declare.
Partial Module modCalcSkirtDarts
    Private FWaistLen As Double
    Private BWaistLen As Double

End Module
