' modJacketStyles fields that the 005 routines linked into 013 use and its own modJacketStyles does not declare.
Partial Module modJacketStyles
    Dim FinLength As Double

End Module
