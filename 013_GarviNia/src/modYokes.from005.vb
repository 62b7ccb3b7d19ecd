' modYokes fields that the 005 routines linked into 013 use and its own modYokes does not declare.
Partial Module modYokes
    Dim bReturnVal As Boolean

End Module
