' modSkirtsYoked fields that the 005 routines linked into 006 use and its own modSkirtsYoked does not declare.
Partial Module modSkirtsYoked
    Dim CfHem As Point2d
    Dim CbHem As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim FSideHem As Point2d
    Dim BSideHem As Point2d

End Module
