' modSheathKimonoStyles: what the 005 Kimono fronts linked into 010 need of 010's own modules (written for the build).
Partial Module modSheathKimonoStyles

    ''' <summary>
    ''' The Kimono fronts (SheathKimonoFront, SheathKimonoShoulderPrincessFront) draw their underarm and side seam with
    ''' 010's DolmanUnderarmSeamFront, which draws the side seam down to that module's side hem, set by its Dolman fronts
    ''' alone: the Kimono's own length and hip are given to it first, as DolmanFront sets them before its underarm seam.
    ''' </summary>
    Private Sub DolmanUnderarmSeamFront(ByVal FArmDepth As Point2d, ByRef FSideWaist As Point2d, ByVal BottomWristPt As Point2d,
                                        ByRef MidSidePt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        modDolmanStyles.SetFrontSideHem(FrontFinLength, FHip)
        modDolmanStyles.DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, iLayerNum, LayerColor)
    End Sub

End Module
