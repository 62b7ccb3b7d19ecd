' modCalcPantDarts fields that the 005 routines linked into 004 use and its own modCalcPantDarts does not declare.
Partial Module modCalcPantDarts
    ''' <summary>
    ''' Module-level Dim makes these fields private to modCalcPantDarts, yet the routines in every
    ''' partial file of the module share them, and the fields keep their values from one call to the
    ''' next.
    ''' </summary>
    Dim CrotchPt As Point2d
    Dim BCrotchPt As Point2d
    Dim CbWaistPt As Point2d
    Dim CfWaistPt As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    ''' <summary>
    ''' The Doubles start at 0 until a routine assigns them. A value left from an earlier draft
    ''' stays until a later routine overwrites it.
    ''' </summary>
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim SDart As Double
    Dim FWaistLen As Double
    Dim BWaistLen As Double
    Dim FWaistLenBefore As Double
    Dim BWaistLenBefore As Double
    Dim RDart2 As Point2d
    Dim RDart3 As Point2d
    Dim LDart2 As Point2d
    Dim LDart3 As Point2d
    Dim LeftBot As Point2d
    Dim RightBot As Point2d
    Dim WaistLen1 As Double
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim WaistLen2 As Double
    Dim LegLength As Double
    Dim dpP1 As Point2d
    Dim WaistLen3 As Double
    Dim CenterWaist As Point2d
    Dim CbDartPt As Point2d
    Dim WaistLen4 As Double

End Module
