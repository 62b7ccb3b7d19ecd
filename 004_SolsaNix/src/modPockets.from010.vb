' modPockets fields that the 010 routines linked into 004 use and its own modPockets does not declare.
Partial Module modPockets
    Dim MidPocketHem As Point2d

End Module
