' modSheathWaistDarts fields that the 005 routines linked into 010 use and its own modSheathWaistDarts does not declare.
Partial Module modSheathWaistDarts
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private FSideHem, BSideHem, CbHem, CfHem As modStructures.Point2d
    Private FSideWaist, FSideHip As modStructures.Point2d
    Private CbWaistPt As modStructures.Point2d
    Private dpP0, dpP1 As modStructures.Point2d
    Private FWaist, BWaist As Double
    Private FHip, BHip As Double
    Private LegLength As Double
    Private FWDart, BWDart As Double
    Private Int2, Int3, Int4 As modStructures.Point2d
    Private WaistLeftDart, WaistRightDart, WaistDartCenter As modStructures.Point2d
    Private FDartPt, BDartPt As modStructures.Point2d
    Private FLDartPoint, FUDartPoint As modStructures.Point2d
    Private BLDartPoint, BUDartPoint As modStructures.Point2d
    Private P0, P1, P2, P3, P4, P5, P6, P7 As modStructures.Point2d

End Module
