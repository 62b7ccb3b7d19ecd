' modDressBodices fields that the 005 routines linked into 004 use and its own modDressBodices does not declare.
Partial Module modDressBodices
    Dim WaistDartPt As Point2d
    Dim WaistDartCenter As Point2d
    Dim SideBottom As Point2d
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim ArmShelf As Double
    Dim FSw As Double
    Dim Chest As Double
    Dim LegLength As Double
    Dim dAngle As Double

End Module
