' modSkirtsYoked routines of modSkirtsYoked.vb that 006 also compile (linked).

Partial Module modSkirtsYoked

  ''' <summary>
  ''' The yoke bottom lies at the yoke depth less the centre drop, measured down from the waist.
  ''' </summary>
  Friend Sub GetSkirtYokeFrontHemline(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d, ByRef FSideHem As Point2d)

    '  Get skirt yoke front hemline points
    CfHem.X = 0
    CfHem.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CfDrop)
    ' If the drop exceeds the yoke depth, the CF hem would sit above the waist, so it is held half
    ' a unit below instead. Example: waist Y 20, depth 4 and drop 1 give 17; depth 2 and drop 3
    ' would give 21, so 19.5 is used.
    If CfHem.Y > CfWaistPt.Y Then CfHem.Y = CfWaistPt.Y - 1 / 2
    FSideHem.X = FSideHip.X
    FSideHem.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CfDrop)
  End Sub

  Friend Sub GetSkirtYokeBackHemline(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d, ByRef BSideHem As Point2d)

    '  Get skirt yoke back hemline points
    CbHem.X = -gdBodyWidth
    CbHem.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CbDrop)
    ' The back uses the same rule with the CB drop: the hem is held half a unit below the waist
    ' when the drop exceeds the depth.
    If CbHem.Y > CbWaistPt.Y Then CbHem.Y = CbWaistPt.Y - 1 / 2
    BSideHem.X = BSideHip.X
    BSideHem.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CbDrop)

  End Sub

End Module
