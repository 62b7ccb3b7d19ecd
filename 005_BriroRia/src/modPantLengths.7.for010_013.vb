' modPantLengths routines of modPantLengths.7.vb that 010, 013 also compile each (linked).

Partial Module modPantLengths

    'Draw front pant with staggered seams for puzzle pieces.
    Friend Sub DrawPuzzlePantsFrontSSInseam(ByRef FSideHip As Point2d, ByRef FCrotchPt As Point2d, _
                                            ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        ' The leg is cut into three tiers. SideMid, the Y halfway between the crotch point and the
        ' inseam hem, fixes the middle cut. SS1 and SS2 sit on it at the knee width, FHem/2 +
        ' KneeCir either side of the grain X, FSideHip.X + FGrain.
        LocateMid(FCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(FCrotchPt, SS2, In2)
        ' The upper cut points are the midpoints of crotch-to-SS2 and hip-to-SS1. In1 is levelled
        ' to In2's Y so the cut starts horizontal before staggering.
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        ' The lower cut points are the midpoints from SS2 to the inseam hem and from SS1 to Ss,
        ' again levelled to the inseam-side Y.
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        ' These shifts stagger each cut so the tiers interlock. The upper cut rises 3 at the side,
        ' the middle cut slopes 4 the other way, and the lower cut spans 6 end to end. Example:
        ' In2.Y 20 gives In1.Y 23, and SideMid 10 gives SS1.Y 8 and SS2.Y 12.
        In1.Y = In1.Y + 3
        SS2.Y = SS2.Y + 2
        SS1.Y = SS1.Y - 2
        Inn1.Y = Inn1.Y + 3
        Inn2.Y = Inn2.Y - 3

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        ' The side seam runs straight from the hip start to In1. The crotch curve to In2 passes a
        ' point 0.25 above In2 in Y. Both are drawn before the layer changes below.
        AddLineBP(dpP0, In1)
        'Front Inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(FCrotchPt, dpP1, In2)
        AddLineBP(In1, In2)
        'Draw the left side seam of the front tier 1
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        LegLength = LINELENGTH(In1, In2)
        AddLineBP(In1, In2)
        'Create rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X + 2
        dpP0.Y = In1.Y - 4
        ' The label text goes into gsPieceName before DrawText, which is given only a position and
        ' a layer.
        gsPieceName = "Tier 1"
        DrawText(dpP0, 109)

        'Draw the left side seam of the front tier 2
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)
        AddLineBP(SS1, SS2)
        'Create rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X + 2
        dpP0.Y = SS1.Y - 1
        gsPieceName = "Tier 2"
        DrawText(dpP0, 110)

        'Draw the left side seam of the front tier 3
        gActiveCAD.SetLayer(-1, 111)
        gActiveCAD.SetColor(-1, colLCFront)
        AddLineBP(Inn1, Inn2)
        'Create rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inn2, Inseam)
        AddLineBP(Ss, Inseam)
        ' gdFHemline takes the hem length from Ss to Inseam.
        gdFHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X + 2
        dpP0.Y = Inn1.Y - 4
        gsPieceName = "Tier 3"
        DrawText(dpP0, 111)

    End Sub

    'Draw back pant with staggered seams for puzzle pieces.
    Friend Sub DrawPuzzlePantsBackSSInseam(ByRef BSideHip As Point2d, ByRef BCrotchPt As Point2d, _
                                           ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        ' This is the back counterpart of the puzzle front. The knee width is centred on
        ' BSideHip.X - BGrain, so SS1 (side) lies at +X and SS2 (inseam) at -X. The same stagger
        ' offsets follow.
        LocateMid(BCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(BCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        In1.Y = In1.Y + 3
        SS2.Y = SS2.Y + 2
        SS1.Y = SS1.Y - 2
        Inn1.Y = Inn1.Y + 3
        Inn2.Y = Inn2.Y - 3

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        AddLineBP(dpP0, In1)
        'Back inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        ' The back crotch arc is given in reverse order, from In2 to BCrotchPt.
        AddArcBP(In2, dpP1, BCrotchPt)
        AddLineBP(In1, In2)
        'Draw the left side seam of the Back tier 1
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        LegLength = LINELENGTH(In1, In2)
        AddLineBP(In1, In2)
        'Create a rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X - 5
        dpP0.Y = In1.Y - 4
        gsPieceName = "Tier 1"
        DrawText(dpP0, 113)

        'Draw the left side seam of the Back tier 2
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)
        AddLineBP(SS1, SS2)
        'Create a rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X - 5
        dpP0.Y = SS1.Y - 2
        gsPieceName = "Tier 2"
        DrawText(dpP0, 114)

        'Draw the left side seam of the Back tier 3
        gActiveCAD.SetLayer(-1, 115)
        gActiveCAD.SetColor(-1, colLCBack)
        AddLineBP(Inn1, Inn2)
        'Create a rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inseam, Inn2)
        AddLineBP(Ss, Inseam)
        ' gdBHemline takes the back hem length from Ss to Inseam.
        gdBHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X - 4
        dpP0.Y = Inn1.Y - 4
        gsPieceName = "Tier 3"
        DrawText(dpP0, 115)

    End Sub

    'Draw front pant with staggered seams for tiered puzzle pieces with parallel seamlines.
    Friend Sub DrawTieredPantsFrontSSInseam(ByRef FSideHip As Point2d, ByRef FCrotchPt As Point2d, _
                                            ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        ' Builds the same cut points as the puzzle front but keeps every cut horizontal. Each tier
        ' then becomes a rectangle widened toward the inseam.
        LocateMid(FCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(FCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        'Get the front panel
        SS1.X = In1.X
        Inn1.X = In1.X
        Ss.X = In1.X
        SS2.X = In2.X
        Inn2.X = In2.X
        Inseam.X = In2.X

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (ONE + udtSetting.HipShape)
        AddLineBP(dpP0, In1)
        'Front Inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(FCrotchPt, dpP1, In2)
        AddLineBP(In1, In2)
        'Draw the left side seam of the front tier 1
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        ' LegLength is the width of the level upper cut. Each tier pushes its inseam-side edge a
        ' further 1.5 × LegLength in +X. Example: In1.X 0 and In2.X 8 give LegLength 8 and tier
        ' widths of 20, 32 and 44, so the hem spans 44 in X.
        LegLength = LINELENGTH(In1, In2)
        In2.X = In2.X + LegLength * 1.5
        SS2.X = In2.X
        AddLineBP(In1, In2)
        'Create rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X + 2
        dpP0.Y = In1.Y - 1
        gsPieceName = "Tier 1"
        DrawText(dpP0, 109)

        'Draw the left side seam of the front tier 2
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)
        ' SS2 moves again here, so tier 2's top edge is drawn wider than tier 1's bottom edge
        ' along the same cut.
        SS2.X = SS2.X + LegLength * 1.5
        Inn2.X = SS2.X
        AddLineBP(SS1, SS2)
        'Create rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X + 2
        dpP0.Y = SS1.Y - 1
        gsPieceName = "Tier 2"
        DrawText(dpP0, 110)

        'Draw the left side seam of the front tier 3
        gActiveCAD.SetLayer(-1, 111)
        gActiveCAD.SetColor(-1, colLCFront)
        Inn2.X = Inn2.X + LegLength * 1.5
        Inseam.X = Inn2.X
        AddLineBP(Inn1, Inn2)
        'Create rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inn2, Inseam)
        AddLineBP(Ss, Inseam)
        gdFHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X + 2
        dpP0.Y = Inn1.Y - 1
        gsPieceName = "Tier 3"
        DrawText(dpP0, 111)

    End Sub

    'Draw back pant with staggered seams for tiered puzzle pieces with parallel seamlines.
    Friend Sub DrawTieredPantsBackSSInseam(ByRef BSideHip As Point2d, ByRef BCrotchPt As Point2d, _
                                           ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Dim SideMid As Double
        Dim SS1 As Point2d
        Dim SS2 As Point2d

        ' This is the back counterpart: the same horizontal cuts and vertical outer edges, with
        ' the inseam side at -X, so each tier widens by 1.5 × LegLength toward -X.
        LocateMid(BCrotchPt, Inseam, dpP0)
        SideMid = dpP0.Y
        SS1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SS1.Y = SideMid
        SS2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        SS2.Y = SideMid
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        Dim In1 As Point2d
        Dim In2 As Point2d
        LocateMid(BCrotchPt, SS2, In2)
        LocateMid(dpP0, SS1, In1)
        In1.Y = In2.Y
        Dim Inn1 As Point2d
        Dim Inn2 As Point2d
        LocateMid(SS2, Inseam, Inn2)
        LocateMid(SS1, Ss, Inn1)
        Inn1.Y = Inn2.Y
        'Get the back panel
        SS1.X = In1.X
        Inn1.X = In1.X
        Ss.X = In1.X
        SS2.X = In2.X
        Inn2.X = In2.X
        Inseam.X = In2.X

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (ONE + udtSetting.HipShape)
        AddLineBP(dpP0, In1)
        'Back inseam
        dpP1.X = In2.X
        dpP1.Y = In2.Y + 0.25
        AddArcBP(In2, dpP1, BCrotchPt)
        AddLineBP(In1, In2)
        'Draw the left side seam of the back tier 1
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        LegLength = LINELENGTH(In1, In2)
        ' Example: In1.X 0 and In2.X -8 give LegLength 8 and In2.X -20, then SS2.X -32 and
        ' Inseam.X -44.
        In2.X = In2.X - LegLength * 1.5
        SS2.X = In2.X
        AddLineBP(In1, In2)
        'Create rectangle
        AddLineBP(In1, SS1)
        AddLineBP(In2, SS2)
        AddLineBP(SS1, SS2)
        dpP0.X = In1.X - 5
        dpP0.Y = In1.Y - 1
        gsPieceName = "Tier 1"
        DrawText(dpP0, 113)

        'Draw the left side seam of the back tier 2
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)
        SS2.X = SS2.X - LegLength * 1.5
        Inn2.X = SS2.X
        AddLineBP(SS1, SS2)
        'Create rectangle
        AddLineBP(SS1, Inn1)
        AddLineBP(SS2, Inn2)
        AddLineBP(Inn1, Inn2)
        dpP0.X = SS1.X - 5
        dpP0.Y = SS1.Y - 1
        gsPieceName = "Tier 2"
        DrawText(dpP0, 114)

        'Draw the left side seam of the back tier 3
        gActiveCAD.SetLayer(-1, 115)
        gActiveCAD.SetColor(-1, colLCBack)
        Inn2.X = Inn2.X - LegLength * 1.5
        Inseam.X = Inn2.X
        AddLineBP(Inn1, Inn2)
        'Create rectangle
        AddLineBP(Inn1, Ss)
        AddLineBP(Inseam, Inn2)
        AddLineBP(Ss, Inseam)
        gdBHemline = LINELENGTH(Ss, Inseam)
        dpP0.X = Inn1.X - 5
        dpP0.Y = Inn1.Y - 1
        gsPieceName = "Tier 3"
        DrawText(dpP0, 115)

    End Sub

End Module
