' modDressBodices fields that the 005 routines linked into 013 use and its own modDressBodices does not declare.
Partial Module modDressBodices
    Dim LBArmDepth As Point2d
    Dim LBSideWaist As Point2d
    Dim RFArmDepth As Point2d
    Dim RFSideWaist As Point2d
    Dim RArmscyeTop As Point2d
    Dim RUArmMid As Point2d
    Dim RLArmMid As Point2d

End Module
