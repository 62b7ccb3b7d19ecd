' modWaistlineFacings fields that the 005 routines linked into 007 use and its own modWaistlineFacings does not declare.
Partial Module modWaistlineFacings
    ''' <summary>
    ''' Dim at module level declares private fields shared by all parts of modWaistlineFacings.
    ''' Names that match fields of modSkirtStyles or modSheathWaistDarts, such as FWaist or dpP2,
    ''' are separate storage, so a value set in one module is not seen in the other.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim BExtension As Double
    ''' <summary>
    ''' In VB.NET every name in one Dim takes the As type, so FMidHip and BMidHip are both Point2d,
    ''' as are the pairs on the next line.
    ''' </summary>
    Dim FMidHip, BMidHip As modStructures.Point2d
    Dim FMidCrotch, BMidCrotch As modStructures.Point2d
    Dim CrotchInt As modStructures.Point2d
    Dim MidCrotch As modStructures.Point2d
    Dim CrotchPt As modStructures.Point2d
    Dim dAngle As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim SDart As Double
    Dim FCwd As Double
    Dim BCwd As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim CbWaistPt As modStructures.Point2d
    Dim FSideWaist As modStructures.Point2d
    Dim LDart1 As modStructures.Point2d
    Dim DartPt1 As modStructures.Point2d
    Dim RDart1 As modStructures.Point2d
    Dim RDart2 As modStructures.Point2d
    Dim LDart2 As modStructures.Point2d
    Dim DartPt2 As modStructures.Point2d
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dpP2 As modStructures.Point2d
    Dim FExtension As Double
    Dim DartAngle As Double
    Dim LegLength As Double
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    Dim P3 As modStructures.Point2d
    Dim CfWaistPt As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim FSideHip As modStructures.Point2d
    Dim BSideHip As modStructures.Point2d
    Dim BCrotchPt As modStructures.Point2d

End Module
