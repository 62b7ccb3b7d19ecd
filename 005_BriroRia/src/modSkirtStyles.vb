' Holds private module-level Boolean, Double and Point2d fields that any procedure of this partial
' module can read and overwrite; being module fields, each keeps its last assigned value between
' calls for the life of the program.
Partial Module modSkirtStyles
    ''' <summary>
    ''' Starts as False, the Boolean default, until a procedure assigns it.
    ''' </summary>
    Private bReturnVal As Boolean
    Private dFSideseamLength As Double
    Private dBSideseamLength As Double
    Private HemAllowance As Double

    Private CfHem As Point2d
    Private CbHem As Point2d
    ''' <summary>
    ''' dpP0 to dpP2 are separate fields from P0 to P4, so writing one set leaves the other
    ''' unchanged.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private FInsetLength As Double
    Private BInsetLength As Double
    Private BDartPt1 As Point2d
    Private dPanelHeight As Double
    Private FCwd As Double
    Private BCwd As Double
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d

    Private dAngle As Double
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private BDart As Double
    Private FDart As Double
    Private FSideWaist As Point2d
    Private LDart1 As Point2d
    Private DartPt1 As Point2d
    Private RDart1 As Point2d
    Private RDart2 As Point2d
    Private LDart2 As Point2d
    Private DartPt2 As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Like every Double field here, Casing reads as zero until assigned.
    ''' </summary>
    Private Casing As Double

End Module
