' modDrawBodiceDarts fields that the 007 routines linked into 004 use and its own modDrawBodiceDarts does not declare.
Partial Module modDrawBodiceDarts
    Dim LegLength As Double

End Module
