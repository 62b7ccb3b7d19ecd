' modSheathSkirts fields that the 005 routines linked into 010 use and its own modSheathSkirts does not declare.
Partial Module modSheathSkirts
    Dim PleatSidePt, FDartPt, BDartPt As Point2d, FCenterHem As Point2d, BCenterHem As Point2d
    Dim SideFrontHem As Point2d, SideBackHem As Point2d, FSideWaist As Point2d
    Dim dpP0 As Point2d, dpP1 As Point2d, FLDartPoint As Point2d, BLDartPoint As Point2d
    Dim FMidHip As Point2d, BMidHip As Point2d, FSideHip As Point2d
    Dim BackFinLength As Double, HemAllowance As Double, LegLength As Double, FWaist As Double
    Dim CfHem, CbHem As Point2d, dAngle As Double
    Dim SideHem, FSideHem, SideHip, BSideHem, BSideHip, P0, P1 As Point2d, FrontFinLength, FHip, BHip As Double, BWaist As Double

End Module
