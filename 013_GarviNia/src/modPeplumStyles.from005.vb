' modPeplumStyles fields that the 005 routines linked into 013 use and its own modPeplumStyles does not declare.
Partial Module modPeplumStyles
    Dim FCwd As Double
    Dim BCwd As Double
    Dim FDart As Double
    Dim BDart As Double

End Module
