Module modNeckineBackFacings
    Friend gdpCbWaistPt As Point2d '  CbWaist 
    Private dpP0 As Point2d, dpP1 As Point2d, BNeckPt As Point2d, BShoulderPt As Point2d
    Private FExtension As Double                          '  Fr Extension
    Private BExtension As Double                          '  Bk Center Extension
    Private HemAllowance As Double
    Private BackFinLength As Double                       '  Sampling Length for Sheath block - no Panel back 
    Private CbNeckPt As Point2d


End Module
