' modSkirtStyles fields that the 004 routines linked into 007 use and its own modSkirtStyles does not declare.
Partial Module modSkirtStyles
    ''' <summary>
    ''' Module fields last for the whole run and are shared by every part of the partial module
    ''' modSkirtStyles, so each routine reads whatever the last one wrote.
    ''' </summary>
    Private bReturnVal As Boolean
    Private HemAllowance As Double
    Private dFSideseamLength As Double
    Private dBSideseamLength As Double
    Private FCenterHem As Point2d
    Private BCenterHem As Point2d
    Private CfHem As Point2d
    Private CbHem As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private FSideWaist As Point2d
    Private LDart1 As Point2d ' the waist skirt
    Private DartPt1 As Point2d
    Private RDart1 As Point2d
    Private LegLength As Double
    ''' <summary>
    ''' P0 to P4 are shared too: a routine that uses them as working points overwrites values
    ''' another routine left there.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private FExtension As Double
    Private BExtension As Double

End Module
