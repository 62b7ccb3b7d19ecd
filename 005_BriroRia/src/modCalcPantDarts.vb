''' <summary>
''' Declares module-level state that any procedure in this module can share: Point2d positions and
''' Double measurements. Because Dim inside a Module is private, nothing outside modCalcPantDarts
''' can read or set these fields directly, and no value is assigned here.
''' </summary>
Module modCalcPantDarts
    Dim LegLength As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim RDart2 As Point2d
    Dim RDart3 As Point2d
    Dim LDart2 As Point2d
    Dim LDart3 As Point2d
    Dim CrotchPt As Point2d
    Dim BCrotchPt As Point2d
    Dim CbWaistPt As Point2d
    Dim CfWaistPt As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim CenterWaist As Point2d
    Dim CbDartPt As Point2d
    Dim dAngle As Double
    Dim LeftBot As Point2d
    Dim RightBot As Point2d
    Dim MidHip As Point2d
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    ''' <summary>
    ''' Double fields start at zero until something assigns them, so reading one before any
    ''' calculation has set it gives 0 rather than an error.
    ''' </summary>
    Dim FHip As Double
    Dim BHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim Sideseam As Double
    Dim CFront As Double
    Dim CBack As Double
    Dim Crotch As Double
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
    Dim WaistLen1 As Double
    Dim WaistLen2 As Double
    Dim WaistLen3 As Double
    Dim WaistLen4 As Double
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d

End Module
