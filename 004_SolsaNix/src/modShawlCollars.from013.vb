' modShawlCollars fields that the 013 routines linked into 004 use and its own modShawlCollars does not declare.
Partial Module modShawlCollars
    Dim BustAdj As Double

End Module
