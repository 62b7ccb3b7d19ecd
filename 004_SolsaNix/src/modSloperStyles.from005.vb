' modSloperStyles fields that the 005 routines linked into 004 use and its own modSloperStyles does not declare.
Partial Module modSloperStyles
    Dim FCwd As Double
    Dim BCwd As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim SDart As Double
    Dim WaistLen1 As Double
    Dim WaistLen2 As Double
    Dim WaistLen3 As Double
    Dim WaistLen4 As Double
    Dim RDartLen As Double
    Dim LDartLen As Double

End Module
