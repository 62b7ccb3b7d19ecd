Option Strict Off
Option Explicit On
''' <summary>
''' Builds each padding piece around the origin from udtAccess.Circum and udtAccess.Width. Every
''' routine sets its own layer and color first and passes the same pair to AddSeams at the end, so a
''' change to one must be made to both.
''' </summary>
Module modPads
    ''' <summary>
    ''' These points, and the points and lengths below, are scratch values shared by every routine
    ''' here. Each routine overwrites them, so nothing may rely on a value left by an earlier piece.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d

    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
    Dim dLegLength As Double
    Dim dArcLength As Double
    Dim dLineLength As Double

    Friend Sub Pad1()
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        Dim pTR, pTA, pLB As Point2d


        'Set TR symmetry refrence point set to width of sleeve symetry at 0
        pTR.X = 0
        pTR.Y = 0

        pLB.X = 0
        pLB.Y = -udtAccess.Width

        'Set TA top center Arc point symmetry refrence point set to width of sleeve symetry at 0
        pTA.X = -(udtAccess.Width * 3)
        pTA.Y = udtAccess.Circum / 2

        dpP0.X = -0.25
        dpP0.Y = 0

        ' pTA is both an input and the output here. dpP0 must still hold (-0.25, 0) for the arc on
        ' the next line and the call after it, so do not reassign it in between.
        LocatePtArc(pTR, dpP0, pTA, udtAccess.Circum / 2, pTA)
        AddArcBP(pTA, dpP0, pTR)

        'Draws point  up and over to point LB 1/4 INCH
        LocatePtArc(pTA, dpP0, pTR, 0.25, P0)
        LinePt(pTA, P0, 0.25, -gdRAngle, P0)

        'points at for left side of pad
        Dim LaP As Point2d
        ' LaP is taken three quarters of the width along from pTA, e.g. Width 4 gives 3.
        Locate(pTA, P0, udtAccess.Width * 0.75, LaP)
        dpP0.X = -0.25
        dpP0.Y = pLB.Y
        LocatePtArc(LaP, dpP0, pLB, 1, LaP)
        AddLineBP(pTA, LaP)
        AddArcBP(pLB, dpP0, LaP)

        DrawMarkings(pTR, pLB)

        'If ADD SEAMS Then draw seam lines
        If udtSetting.SeamAll > 0 Then 'Draws seam line
            dpP0.X = pTR.X
            dpP0.Y = pTR.Y + udtSetting.SeamAll
            DrawMarkings(pTR, dpP0)

            dpP0.X = pLB.X
            dpP0.Y = pLB.Y - udtSetting.SeamAll
            DrawMarkings(pLB, dpP0)

            'Write the text to be placed on the piece...
            dpP0.X = -0.25
            dpP0.Y = pTR.Y - (udtSetting.CollarWidth / 2)
            DrawPlaceOnFoldText(dpP0, gdRAngle)
        End If
        dpP0.X = -3 'Place the text where you want it to be.
        dpP0.Y = pTR.Y - 1 / 2
        gsPieceName = "Pad 1"
        DrawStyleText(dpP0, 108)
        ' Seams are added only after the outline, markings and label are drawn.
        If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
    End Sub
    Friend Sub Pad1A()
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        Dim dRadius As Double
        ' A half circle of this radius is Circum / 2 long, e.g. Circum 40 gives a radius of about
        ' 6.37 and an inner arc of about 20.
        dRadius = udtAccess.Circum / (2 * Math.PI)

        Dim iHt As Integer
        ' Assigning a Double to an Integer rounds to the nearest whole number, ties to even, so
        ' Width 2.5 gives 2 and 3.5 gives 4. All offsets below use that rounded height.
        iHt = udtAccess.Width

        dpP0.X = -dRadius
        dpP0.Y = iHt

        dpP1.X = 0
        dpP1.Y = iHt - dRadius

        dpP2.X = dRadius
        dpP2.Y = iHt

        ' Inner arc: its ends sit at height iHt and it dips dRadius below them.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -dRadius
        dpP0.Y = iHt

        dpP1.X = -(dRadius + iHt)
        dpP1.Y = iHt

        AddLineBP(dpP0, dpP1)

        dpP0.X = dRadius
        dpP0.Y = iHt

        dpP1.X = dRadius + iHt
        dpP1.Y = iHt

        AddLineBP(dpP0, dpP1)

        dpP0.X = -(dRadius + iHt)
        dpP0.Y = iHt

        dpP1.X = 0
        dpP1.Y = -dRadius

        dpP2.X = iHt + dRadius
        dpP2.Y = iHt

        ' Outer arc reaches iHt beyond each inner end, joined to them by the two lines above, and
        ' passes through (0, -dRadius).
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(dRadius + iHt) + 1
        dpP0.Y = iHt - 1

        gsPieceName = "Hip Roll"
        DrawStyleText(dpP0, 113)

        If udtSetting.SeamAll > 0 Then Call AddSeams(113, colLSBack, True)
        'Separates the two pieces from each other when multiplied out. Helps with layout in CAD if you check, can place all pieces with relativity to each other.
        dpP0.X = 0
        dpP0.Y = 20
        SeparatePieces(113, dpP0)
    End Sub

    Friend Sub Pad2()

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        'Set Top point set to width of sleeve center at 0
        Dim pTR, pTA, pLB As Point2d

        'Set TR symmetry refrence point set to width of sleeve symetry at 0
        pTR.X = 0
        pTR.Y = 0

        pLB.X = 0
        pLB.Y = -udtAccess.Width

        'Set TA top center Arc point symmetry refrence point set to width of sleeve symetry at 0
        pTA.X = -(udtAccess.Circum / 2)
        pTA.Y = 1

        dpP0.X = -0.25
        dpP0.Y = 0

        ' As in Pad1, dpP0 stays (-0.25, 0) through the next three calls.
        LocatePtArc(pTR, dpP0, pTA, udtAccess.Circum / 2, pTA)
        AddArcBP(pTA, dpP0, pTR)

        'Draws point  up and over to point LB 1/4 INCH
        LocatePtArc(pTA, dpP0, pTR, 0.25, P0)
        LinePt(pTA, P0, 0.25, -gdRAngle, P0)

        'points for the L end.
        Dim L As Point2d
        Locate(pTA, P0, udtAccess.Width, L)

        Locate(L, pTA, udtAccess.Width / 2, P1)

        AddLineBP(pTA, P1)

        dpP0.X = -0.25
        dpP0.Y = pLB.Y

        ' The second distance is a quarter less than the first, and P2 becomes the middle point of
        ' the closing arc to P1.
        LocatePtArc(L, dpP0, pLB, udtAccess.Width / 2, P0)
        LocatePtArc(L, dpP0, pLB, udtAccess.Width / 2 - 0.25, P2)
        AddArcBP(pLB, dpP0, P0)
        AddArcBP(P0, P2, P1)


        DrawMarkings(pTR, pLB)

        'If ADD SEAMS Then draw seam lines
        If udtSetting.SeamAll > 0 Then 'Draws seam line
            dpP0.X = pTR.X
            dpP0.Y = pTR.Y + udtSetting.SeamAll
            DrawMarkings(pTR, dpP0)

            dpP0.X = pLB.X
            dpP0.Y = pLB.Y - udtSetting.SeamAll
            DrawMarkings(pLB, dpP0)

            'Write the text to be placed on the piece...
            dpP0.X = -0.25
            dpP0.Y = pTR.Y - (udtSetting.CollarWidth / 2)
            DrawPlaceOnFoldText(dpP0, gdRAngle)
        End If
        dpP0.X = -3 'Place the text where you want it to be.
        dpP0.Y = pTR.Y - 1 / 2
        gsPieceName = "Pad 2"
        DrawStyleText(dpP0, 108)
        If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
    End Sub
    Friend Sub Pad3()

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        'Set Top point set to width of sleeve center at 0
        Dim pTR, pTA, pLB As Point2d

        'Set TR symmetry refrence point set to width of sleeve symetry at 0
        pTR.X = 0
        pTR.Y = 0

        pLB.X = 0
        pLB.Y = -udtAccess.Width

        'Set TA top center Arc point symmetry refrence point set to width of sleeve symetry at 0
        P0.X = -(udtAccess.Circum / 2 * 0.67)
        P0.Y = pTR.Y

        pTA.X = P0.X
        pTA.Y = P0.Y + udtAccess.Circum / 2 * 0.33

        dLineLength = (udtAccess.Circum / 2 * 0.33)

        Locate(pTA, P0, dLineLength / 2, P2)
        Locate(P0, pTR, dLineLength / 2, P3)
        Locate(P0, pTR, (dLineLength / 2) - 0.25, P4)
        ' Lengths are measured again because the arc through P4 replaces the square corner at P0,
        ' so the leg no longer equals Circum / 2.
        dLineLength = LINELENGTH(pTR, P3)
        dLineLength = dLineLength + LINELENGTH(P2, pTA)
        dArcLength = LENGTHOFARC(P2, P4, P3)
        'Gets total length of leg
        dLegLength = dLineLength + dArcLength

        'Locates TA from length of leg.
        Locate(pTA, P2, -(udtAccess.Circum / 2 - dLegLength), pTA)

        AddLineBP(pTR, P3)
        AddLineBP(P2, pTA)
        AddArcBP(P2, P4, P3)

        dpP0.X = P3.X
        dpP0.Y = pLB.Y
        AddLineBP(pLB, dpP0)
        P0.X = dpP0.X - 0.25
        P0.Y = dpP0.Y
        AddArcBP(pTA, P0, dpP0)

        DrawMarkings(pTR, pLB)

        'If ADD SEAMS Then draw seam lines
        If udtSetting.SeamAll > 0 Then 'Draws seam line
            dpP0.X = pTR.X
            dpP0.Y = pTR.Y + udtSetting.SeamAll
            DrawMarkings(pTR, dpP0)

            dpP0.X = pLB.X
            dpP0.Y = pLB.Y - udtSetting.SeamAll
            DrawMarkings(pLB, dpP0)

            'Write the text to be placed on the piece...
            dpP0.X = -0.25
            dpP0.Y = pTR.Y - (udtSetting.CollarWidth / 2)
            DrawPlaceOnFoldText(dpP0, gdRAngle)
        End If
        dpP0.X = -3 'Place the text where you want it to be.
        dpP0.Y = pTR.Y - 1 / 2
        gsPieceName = "Pad 3"
        DrawStyleText(dpP0, 108)
        If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
    End Sub
    Friend Sub Pad4()

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        'Set Top point set to width of sleeve center at 0
        Dim pTR, pTA, pLB As Point2d

        'Set TR symmetry refrence point set to width of sleeve symetry at 0
        pTR.X = 0
        pTR.Y = 0

        pLB.X = 0
        pLB.Y = -udtAccess.Width

        'Set TA top center Arc point symmetry refrence point set to width of sleeve symetry at 0
        P0.X = -(udtAccess.Circum / 2 * 0.67)
        P0.Y = pTR.Y

        pTA.X = P0.X
        pTA.Y = P0.Y + udtAccess.Circum / 2 * 0.33

        dLineLength = (udtAccess.Circum / 2 * 0.33)

        Locate(pTA, P0, dLineLength / 2, P2)
        Locate(P0, pTR, dLineLength / 2, P3)
        Locate(P0, pTR, (dLineLength / 2) - 0.25, P4)
        ' Shifts pTA right by one eighth of the half circumference before the leg is measured,
        ' e.g. 1.5 for Circum 24.
        pTA.X = pTA.X + ((udtAccess.Circum / 2) / 8)
        P5.X = P2.X
        ' P5 bows the top segment a quarter unit, so that segment is measured as an arc.
        P5.Y = P2.Y + 0.25
        dLineLength = LINELENGTH(pTR, P3) + LENGTHOFARC(P2, P5, pTA)
        dArcLength = LENGTHOFARC(P2, P4, P3)
        'Gets total length of leg
        dLegLength = dLineLength + dArcLength

        'Locates TA from length of leg.
        LocatePtArc(pTA, P5, P2, -Math.Abs(udtAccess.Circum / 2 - dLegLength), pTA)

        AddLineBP(pTR, P3)
        AddArcBP(P2, P4, P3)
        AddArcBP(pTA, P5, P2)

        dpP0.X = P3.X
        dpP0.Y = pLB.Y
        AddLineBP(pLB, dpP0)
        P0.X = dpP0.X - 0.25
        P0.Y = dpP0.Y
        AddArcBP(pTA, P0, dpP0)

        DrawMarkings(pTR, pLB)

        'If ADD SEAMS Then draw seam lines
        If udtSetting.SeamAll > 0 Then 'Draws seam line
            dpP0.X = pTR.X
            dpP0.Y = pTR.Y + udtSetting.SeamAll
            DrawMarkings(pTR, dpP0)

            dpP0.X = pLB.X
            dpP0.Y = pLB.Y - udtSetting.SeamAll
            DrawMarkings(pLB, dpP0)

            'Write the text to be placed on the piece...
            dpP0.X = -0.25
            dpP0.Y = pTR.Y - (udtSetting.CollarWidth / 2)
            DrawPlaceOnFoldText(dpP0, gdRAngle)
        End If
        dpP0.X = -3 'Place the text where you want it to be.
        dpP0.Y = pTR.Y - 1 / 2
        gsPieceName = "Pad 4"
        DrawStyleText(dpP0, 108)
        If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
    End Sub
    Friend Sub Pad5()
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        Dim dRadius As Double
        Dim iHt As Integer
        dRadius = udtAccess.Circum / (2 * Math.PI)
        iHt = udtAccess.Width

        Dim pT1, pT2, pT3, pT4 As Point2d

        pT1.X = -dRadius
        ' In VB "/" always divides as Double, so 1 / 2 is 0.5. The two ends of the arc therefore
        ' differ in height by a full unit.
        pT1.Y = iHt - 1 / 2

        pT2.X = dRadius
        pT2.Y = iHt + 1 / 2

        ' The left end is pulled in by a quarter of the width, e.g. radius 5 and Width 4 give
        ' pT3.X = -8 against pT4.X = 9.
        pT3.X = -(dRadius + iHt - (udtAccess.Width / 4))
        pT3.Y = iHt - 1 / 2

        pT4.X = dRadius + iHt
        pT4.Y = iHt + 1 / 2

        dpP1.X = 0
        dpP1.Y = iHt - dRadius

        AddArcBP(pT1, dpP1, pT2)

        AddLineBP(pT1, pT3)

        DrawMarkings(pT2, pT4)

        If udtSetting.SeamAll > 0 Then
            ' Here the piece ends run sideways, so the seam marks extend along X: inward from pT2
            ' and outward from pT4.
            dpP0.X = pT2.X - udtSetting.SeamAll
            dpP0.Y = pT2.Y
            DrawMarkings(pT2, dpP0)

            dpP0.X = pT4.X + udtSetting.SeamAll
            dpP0.Y = pT4.Y
            DrawMarkings(pT4, dpP0)
        End If

        dpP1.X = 0
        dpP1.Y = -dRadius


        AddArcBP(pT3, dpP1, pT4)


        dpP0.X = pT3.X + 2
        dpP0.Y = pT3.Y - 2

        gsPieceName = "Pad 5"

        DrawStyleText(dpP0, 108)

        If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
    End Sub
    Friend Sub Pad6()

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        'Set Top point set to width of sleeve center at 0
        Dim pTR, pTA, pLB As Point2d

        'Set TR symmetry refrence point set to width of sleeve symetry at 0
        pTR.X = 0
        pTR.Y = 0

        pLB.X = 0
        pLB.Y = -udtAccess.Width

        'Set TA top center Arc point symmetry refrence point set to width of sleeve symetry at 0
        pTA.X = -(udtAccess.Circum / 2)
        ' Starts a quarter unit above the fold, where Pad2 starts one unit above.
        pTA.Y = 0.25

        dpP0.X = -0.25
        dpP0.Y = 0

        LocatePtArc(pTR, dpP0, pTA, udtAccess.Circum / 2, pTA)
        AddArcBP(pTA, dpP0, pTR)

        'Draws point  up and over to point LB 1/4 INCH
        LocatePtArc(pTA, dpP0, pTR, 0.25, P0)
        LinePt(pTA, P0, 0.25, -gdRAngle, P0)

        'points at for the left side of pad
        Dim LaP As Point2d
        Locate(pTA, P0, udtAccess.Width, LaP)
        Locate(LaP, pTA, udtAccess.Width / 2, P1)
        AddLineBP(pTA, P1)
        dpP0.X = -0.25
        dpP0.Y = pLB.Y
        LocatePtArc(LaP, dpP0, pLB, udtAccess.Width / 2, P0)
        LocatePtArc(LaP, dpP0, pLB, udtAccess.Width / 2 - 0.25, P2)
        AddArcBP(pLB, dpP0, P0)
        AddArcBP(P0, P2, P1)


        DrawMarkings(pTR, pLB)

        'If ADD SEAMS Then draw seam lines
        If udtSetting.SeamAll > 0 Then 'Draws seam line
            dpP0.X = pTR.X
            dpP0.Y = pTR.Y + udtSetting.SeamAll
            DrawMarkings(pTR, dpP0)

            dpP0.X = pLB.X
            dpP0.Y = pLB.Y - udtSetting.SeamAll
            DrawMarkings(pLB, dpP0)

            'Write the text to be placed on the piece...
            dpP0.X = -0.125
            dpP0.Y = pTR.Y - (udtSetting.CollarWidth / 2)
            DrawPlaceOnFoldText(dpP0, gdRAngle)

        End If
        dpP0.X = -3 'Place the text where you want it to be.
        dpP0.Y = pTR.Y - 1 / 2
        gsPieceName = "Pad 6"
        DrawStyleText(dpP0, 108)
        If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
    End Sub
    Friend Sub HipRoll()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)


        P0.X = 0
        P0.Y = 1

        Dim pLB As Point2d
        pLB.X = 0
        pLB.Y = -1

        ' The piece spans the full circumference. The straight ends run from y 1 to -1, and the
        ' arcs reach Width above and below the middle, e.g. Circum 30 and Width 5 put the peaks at
        ' (15, 5) and (15, -5).
        P1.X = udtAccess.Circum
        P1.Y = 1

        Dim pRB As Point2d
        pRB.X = P1.X
        pRB.Y = -1

        P2.X = P1.X / 2
        P2.Y = udtAccess.Width

        P3.X = P2.X
        P3.Y = -udtAccess.Width

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = P1.X
        dpP1.Y = 0

        'draws center line
        DrawMarkings(dpP0, dpP1)

        'draws left line
        AddLineBP(P0, pLB)

        'draws right line
        AddLineBP(P1, pRB)


        'Four arcs
        dpP0.X = P2.X - 0.25
        dpP0.Y = P2.Y

        AddArcBP(P2, dpP0, P0)
        dpP0.X = P2.X + 0.25
        dpP0.Y = P2.Y

        AddArcBP(P2, dpP0, P1)
        dpP0.X = P3.X - 0.25
        dpP0.Y = P3.Y

        AddArcBP(P3, dpP0, pLB)
        dpP0.X = P3.X + 0.25
        dpP0.Y = P3.Y

        AddArcBP(P3, dpP0, pRB)

        dpP0.X = P2.X
        dpP0.Y = P2.Y - 1

        gsPieceName = "Hip Roll"

        DrawStyleText(dpP0, 112)

        'Adds Seams around panel
        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

    End Sub

End Module
