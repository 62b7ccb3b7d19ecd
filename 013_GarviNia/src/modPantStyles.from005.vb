' modPantStyles fields that the 005 routines linked into 013 use and its own modPantStyles does not declare.
Partial Module modPantStyles
    ''' <summary>
    ''' Module-level private fields are shared by every part of Partial Module modPantStyles and
    ''' keep their values between calls until they are reassigned; bReturnVal starts out False.
    ''' </summary>
    Private bReturnVal As Boolean
    Private FMidCrotch As Point2d
    Private BMidCrotch As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private CfWaistPt As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private BCrotchPt As Point2d
    ''' <summary>
    ''' In VB.NET an As clause at the end of a list types every name in it, so both widths are
    ''' Double and start at 0.
    ''' </summary>
    Private dBPlacketWidth, dFPlacketWidth As Double
    Private InseamAtKnee As Point2d
    Private SsAtKnee As Point2d
    Private ShortsHem As Point2d
    ''' <summary>
    ''' In the same way, each of these nine measurement fields is a Double.
    ''' </summary>
    Private FHip, BHip, FWaist, BWaist, SDart, Sideseam, CFront, CBack, Crotch As Double
    Private FGrain, BGrain, FHem, BHem, FDart, BDart, FCrotchExt, BCrotchExt As Double
    Private CbWaistPt, FSideWaist As Point2d
    Private DartPt3, LDart1, DartPt1, RDart1, RDart2, LDart2, DartPt2 As Point2d
    Private LDart3, RDart3, dpP0, dpP1, dpP2 As Point2d
    Private SideLength As Double
    Private Ss, Inseam As Point2d
    Private LegLength As Double
    Private FCrotchPt As Point2d
    Private P0, P1, P2 As Point2d
    Private FMidSideHip, BMidSideHip As Point2d
    Private ShortsSS, ShortsInseam As Point2d

End Module
