' modSkirtStyles fields that the 005 routines linked into 013 use and its own modSkirtStyles does not declare.
Partial Module modSkirtStyles
    Dim dFSideseamLength As Double
    Dim dBSideseamLength As Double

End Module
