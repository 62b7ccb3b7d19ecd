' modCalcSkirtDarts fields that the 005 routines linked into 004 use and its own modCalcSkirtDarts does not declare.
Partial Module modCalcSkirtDarts
    ''' <summary>
    ''' Module-level Dim keeps each field private to modCalcSkirtDarts while the routines in all of
    ''' its partial files share it. Values persist from one call to the next, so one routine's
    ''' result is what the next one reads.
    ''' </summary>
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    Dim FCwd As Double
    Dim BCwd As Double
    Dim BDart As Double
    Dim FDart As Double
    Dim FWaistLen As Double
    Dim BWaistLen As Double
    Dim LeftTop As Point2d
    Dim LeftBot As Point2d
    Dim dpP1 As Point2d
    Dim RDart1 As Point2d
    Dim LDart1 As Point2d
    Dim DartPt1 As Point2d
    Dim RDart2 As Point2d
    Dim LDart2 As Point2d
    Dim RDart3 As Point2d
    Dim LDart3 As Point2d
    Dim MidDart1 As Point2d
    Dim DartPt2 As Point2d
    Dim MidDart2 As Point2d
    ''' <summary>
    ''' Waist1, Waist2 and the other Doubles here start at 0 until a routine assigns them.
    ''' </summary>
    Dim Waist1 As Double
    Dim DartPt3 As Point2d
    Dim MidDart3 As Point2d
    Dim Waist2 As Double
    Dim LegLength As Double
    Dim CenterWaist As Point2d
    Dim RDartLen As Double
    Dim LDartLen As Double
    Dim WaistLen1 As Double
    Dim WaistLen2 As Double

End Module
