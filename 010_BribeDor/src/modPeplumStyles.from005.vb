' modPeplumStyles fields that the 005 routines linked into 010 use and its own modPeplumStyles does not declare.
Partial Module modPeplumStyles
    Private FCwd, BCwd, FDart, BDart As Double

End Module
