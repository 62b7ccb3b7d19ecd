' modSheathWaistDarts fields that the 005 routines linked into 004 use and its own modSheathWaistDarts does not declare.
Partial Module modSheathWaistDarts
    ''' <summary>
    ''' These module-private fields belong only to modSheathWaistDarts. They keep their values
    ''' between calls, so a dart routine sees whatever the last routine in this module stored.
    ''' Before any assignment, each one is 0 or an all-zero point.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double
    ''' <summary>
    ''' The hem and dart points here are distinct from fields of the same name in modSheathRaglan,
    ''' modNeckineBackFacings and elsewhere. Each module holds its own copy.
    ''' </summary>
    Dim FSideHem As modStructures.Point2d
    Dim CfHem As modStructures.Point2d
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim FWDart As Double
    Dim WaistLeftDart As modStructures.Point2d
    Dim WaistRightDart As modStructures.Point2d
    Dim WaistDartCenter As modStructures.Point2d
    Dim FDartPt As modStructures.Point2d
    Dim FLDartPoint As modStructures.Point2d
    Dim FUDartPoint As modStructures.Point2d
    Dim BSideHem As modStructures.Point2d
    Dim CbHem As modStructures.Point2d
    Dim CbWaistPt As modStructures.Point2d
    Dim BWDart As Double
    Dim BDartPt As modStructures.Point2d
    Dim BLDartPoint As modStructures.Point2d
    Dim BUDartPoint As modStructures.Point2d
    Dim FSideWaist As modStructures.Point2d
    Dim FSideHip As modStructures.Point2d

End Module
