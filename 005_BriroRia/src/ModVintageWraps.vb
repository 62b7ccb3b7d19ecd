''' <summary>
''' Drafts capes, capelets, wraps and a cloak as flat pattern pieces in the active CAD drawing, with
''' one Friend Sub per garment. Each sub reads body measurements from udtMeas and settings from
''' udtSetting, derives a working length and usually a neck radius, then draws each piece on its own
''' numbered layer and color as lines, arcs, markings, center lines and a label. Every DrawCB or
''' DrawCF call that needs extra data is followed at once by gActiveCAD.Last, and the returned
''' handle gets mirror or copy-count data only when Last returns True. Seam allowances are added per
''' layer when udtSetting.SeamAll is positive, and always before any SeparatePieces call that
''' offsets the layers. The Private fields are scratch state shared by all the subs.
''' </summary>
Module modVintageWraps
    ''' <summary>
    ''' Shared scratch: bReturnVal takes the result of gActiveCAD.Last, and dpP0 to dpP2 are reused
    ''' as the points handed to nearly every drawing call, so each must be set again before any call
    ''' that reads it.
    ''' </summary>
    Private bReturnVal As Boolean, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    ''' <summary>
    ''' iFinLength is an Integer, so the Double fin length and CInt(udtMeas.Cb) summed into it end
    ''' up as whole units. LegLength and ArcLength1 to ArcLength5 carry lengths measured on one
    ''' piece to the strips drawn after it, and P0 to P10 are reused construction points.
    ''' </summary>
    Private LegLength As Double, ArcLength1 As Double, ArcLength2 As Double, ArcLength3 As Double,
            ArcLength4 As Double, ArcLength5 As Double, iFinLength As Integer,
            P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d, P5 As Point2d,
            P6 As Point2d, P7 As Point2d, P8 As Point2d, P9 As Point2d, P10 As Point2d

    ''' <summary>
    ''' Passed to GetSkirtFinLength and GetChest by the subs that call them; GatheredCloak instead
    ''' assigns FrontFinLength, HemAllowance and both neck points itself, and its LocatePtArc call
    ''' writes its result into CbNeckPt.
    ''' </summary>
    Private FrontFinLength As Double, BackFinLength As Double, SideFrontFinLength As Double,
            SideBackFinLength As Double, FChest As Double, BChest As Double, HemAllowance As Double,
            CfHem As Point2d, CbHem As Point2d, CfNeckPt As Point2d, CbNeckPt As Point2d, FExtension As Double

    ''' <summary>
    ''' Draws two capelet layers and a neck bow. Layer 1 (100) runs from a center front on x = 0 to
    ''' a center back twice iFinLength long; layer 2 (101) keeps the same neck arc but has a shorter
    ''' center front and a clipped side; the bow (107) is a strip 2 tall whose length is the neck
    ''' arc length plus 15.
    ''' </summary>
    Friend Sub DecoCapelet()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)

        ' Radius of a circle whose circumference is the neck measurement; NeckCir 15 gives about
        ' 2.39, so the neck arc spans about 4.77 across and up.
        Dim radius As Double = udtMeas.NeckCir / (2 * Math.PI)
        ' Math.Abs makes the fin length positive and the Integer target rounds it, then CInt
        ' rounds Cb before adding. Example: FrontFinLength -20.6 and Cb 15.5 give 21 + 16 = 37.
        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(udtMeas.Cb)
        'front layer - square out at front waist 
        dpP0.X = 0 : dpP0.Y = iFinLength
        ' The second point sits 0.25 along the same horizontal as the start, so the neck arc
        ' leaves the center front almost square before curving to (-2r, iFinLength + 2r); with
        ' iFinLength 37 and radius 2.39 it ends near (-4.77, 41.77).
        dpP1.X = -0.25 : dpP1.Y = iFinLength
        dpP2.X = -(radius * 2) : dpP2.Y = iFinLength + radius * 2
        AddArcBP(dpP0, dpP1, dpP2)
        Dim p As Point2d, tailPt As Point2d
        ' Neck arc length, kept to size the neck bow strip and place its markers later in this
        ' sub.
        Dim FrontLength As Double = LENGTHOFARC(dpP0, dpP1, dpP2)
        CircleMarking(dpP0)

        ' Center front edge from the neck down to the hem on y = 0.
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'cf
        ' Center back along y = iFinLength + 2r, from the neck end out a further 2 × iFinLength,
        ' extended by SeamAll at both ends; with the example values it spans about x -4.77 to
        ' -78.77 before extension.
        dpP0.X = -(radius * 2 - udtSetting.SeamAll) : dpP0.Y = iFinLength + (radius * 2)
        dpP1.X = -(radius * 2 + (iFinLength + iFinLength * 1) + udtSetting.SeamAll) : dpP1.Y = iFinLength + (radius * 2)
        DrawCB(dpP0, dpP1)
        ' Last is queried right after DrawCB so the handle it returns is the one for that line;
        ' mirror data is attached only when it returns True.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' Outer side edge from the far end of the center back, without the seam extension, down to
        ' (-(2r + iFinLength), 0), so the piece narrows from 2 × iFinLength at the center back to
        ' iFinLength at the hem; example x ≈ -78.77 down to x ≈ -41.77.
        dpP0.X = -(radius * 2 + (iFinLength + iFinLength * 1)) : dpP0.Y = iFinLength + (radius * 2)
        dpP1.X = -(radius * 2 + (iFinLength)) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'sf 
        ' Hem on y = 0 joining the center front foot to the foot of the side edge.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -(radius * 2 + (iFinLength)) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Label 5 left of the center front at half height.
        dpP0.X = -5 : dpP0.Y = iFinLength / 2
        gsPieceName = "Deco Capelet - Layer 1"
        DrawStyleText(dpP0, 100)

        'next layer - front at cf is at shorter point 
        gActiveCAD.SetLayer(-1, 101)
        ' Layer 2 redraws the identical neck arc, so both layers share one neckline and one circle
        ' mark.
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = -0.25 : dpP1.Y = iFinLength
        dpP2.X = -(radius * 2) : dpP2.Y = iFinLength + radius * 2
        AddArcBP(dpP0, dpP1, dpP2)
        CircleMarking(dpP0)

        ' Layer 2's center front stops a quarter of iFinLength above the hem, e.g. at y = 9.25 for
        ' iFinLength 37.
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = 0 : dpP1.Y = iFinLength * 0.25
        AddLineBP(dpP0, dpP1) 'cf

        ' dpP0 and dpP1 are layer 1's side edge again, top and foot, used here only to derive
        ' construction points.
        dpP0.X = -(radius * 2 + (iFinLength + iFinLength * 1)) : dpP0.Y = iFinLength + (radius * 2)
        dpP1.X = -(radius * 2 + (iFinLength)) : dpP1.Y = 0
        ' P0 sits iFinLength × 0.25 up the side edge from its foot and is then carried the same
        ' distance off that edge by LinePt at gdRAngle; P1 is built the same way from the top end
        ' with the opposite angle sign, and the line through P0 and P1 becomes layer 2's side.
        Locate(dpP1, dpP0, iFinLength * 0.25, P0)
        LinePt(P0, dpP1, iFinLength * 0.25, gdRAngle, P0)

        Locate(dpP0, dpP1, iFinLength * 0.25, P1)
        LinePt(P1, dpP0, iFinLength * 0.25, -gdRAngle, P1)

        ' FindInt intersects the P1–P0 line with the horizontal at layer 2's shortened center
        ' front height, giving p, the lower corner of the side.
        dpP0.X = 0 : dpP0.Y = iFinLength * 0.25
        dpP1.X = -(radius * 2 + (iFinLength)) : dpP1.Y = iFinLength * 0.25
        FindInt(P1, P0, dpP0, dpP1, p) 'sf

        ' A second intersection, with the horizontal at the center back height, gives tailPt,
        ' where layer 2's side meets its center back.
        dpP0.X = -(radius * 2) : dpP0.Y = iFinLength + (radius * 2)
        dpP1.X = -(radius * 2 + (iFinLength + (iFinLength * 0.75))) : dpP1.Y = iFinLength + (radius * 2)
        FindInt(P0, P1, dpP0, dpP1, tailPt) 'tail

        ' Layer 2's center back runs from the neck to tailPt, extended by SeamAll at both ends
        ' like layer 1's.
        dpP0.X = -(radius * 2 - udtSetting.SeamAll) : dpP0.Y = iFinLength + (radius * 2)
        dpP1.X = (tailPt.X - udtSetting.SeamAll) : dpP1.Y = tailPt.Y
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' Side from p to tailPt, then the hem from the shortened center front to p, closing layer
        ' 2.
        AddLineBP(p, tailPt) 'tail
        dpP0.X = 0 : dpP0.Y = iFinLength * 0.25
        AddLineBP(dpP0, p)

        dpP0.X = -5 : dpP0.Y = iFinLength / 2
        gsPieceName = "Deco Capelet - Layer 2"
        DrawText(dpP0, 101)
        'back 
        gActiveCAD.SetLayer(-1, 107)
        ' Neck bow on layer 107: a strip from x = 0 to FrontLength + 15 and from y = 0 to 2.
        gActiveCAD.SetColor(-1, colUCBack)
        dpP0.X = FrontLength + 15 : dpP0.Y = 0
        dpP1.X = FrontLength + 15 : dpP1.Y = 2
        AddLineBP(dpP0, dpP1)

        ' The x = 0 end is drawn as a center back with mirror data, extended by SeamAll past both
        ' long edges.
        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = 2
        dpP1.X = FrontLength + 15 : dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        ' Circles mark the point FrontLength along each long edge, matching the neck arc length
        ' measured above.
        Locate(dpP0, dpP1, FrontLength, P10)
        CircleMarking(P10)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = FrontLength + 15 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, FrontLength, P10)
        CircleMarking(P10)

        dpP0.X = (FrontLength + 15) / 2 : dpP0.Y = 1
        gsPieceName = "Deco Capelet - Neck Bow"
        DrawText(dpP0, 107)

        ' Seams are added per layer before the layers are offset; the trailing True is passed here
        ' and in GatheredCloak only.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
        ' Offsets: layer 2 by iFinLength + 8 downward, below layer 1 which rises from y = 0; the
        ' bow 5 to the right.
        dpP0.X = 0 : dpP0.Y = -(iFinLength + 8)
        SeparatePieces(101, dpP0)
        dpP0.X = 5 : dpP0.Y = 0
        SeparatePieces(107, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a petal capelet (100), a neck facing (104) and a neck binding (101). The main piece
    ''' has a half-circle neck, a straight extension on each side along y = 0, one with mirror data
    ''' and one with a copy count of 3, and two arcs that meet at a tip iFinLength above the neck
    ''' top.
    ''' </summary>
    Friend Sub PetalCapelet()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)

        Dim radius As Double = udtMeas.NeckCir / (2 * Math.PI)
        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(udtMeas.Cb)
        ' (0, 0), (-r, r) and (-2r, 0) lie on a circle of radius r centered at (-r, 0), so this is
        ' a half circle of length π × r = NeckCir / 2, e.g. 7.5 for NeckCir 15.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -radius : dpP1.Y = radius
        dpP2.X = -(radius * 2) : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        Dim FrontLength As Double = LENGTHOFARC(dpP0, dpP1, dpP2)

        ' Filled circles a quarter of the neck arc length in from each end, e.g. 1.875 along a 7.5
        ' arc.
        LocatePtArc(dpP0, dpP1, dpP2, FrontLength * 0.25, P10)
        FilledCircleMarking(P10)

        LocatePtArc(dpP2, dpP1, dpP0, FrontLength * 0.25, P10)
        FilledCircleMarking(P10)

        ' Center front runs 6 up from the top of the neck arc, with a filled circle at the neck
        ' and an open circle at its upper end.
        dpP0.X = -radius : dpP0.Y = radius
        dpP1.X = -radius : dpP1.Y = radius + 6
        DrawCF(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        CircleMarking(dpP1)

        ' Extension right of the neck, 0.33 × iFinLength long plus SeamAll, e.g. 12.21 + SeamAll
        ' for iFinLength 37, drawn with DrawCF and given mirror data.
        dpP0.X = 0 : dpP0.Y = 0 'sf
        dpP1.X = iFinLength * 0.33 + udtSetting.SeamAll : dpP1.Y = 0
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' Matching extension left of the neck; its handle gets SetNumCopiesXData with 3 instead of
        ' mirror data.
        dpP0.X = -(radius * 2) : dpP0.Y = 0 'sb
        dpP1.X = -((iFinLength * 0.33) + (radius * 2) + udtSetting.SeamAll) : dpP1.Y = 0
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

        ' Right petal edge from the end of the right extension, without seam; the second point
        ' 0.25 straight above makes it leave nearly upright, and it ends at the tip (-r, r +
        ' iFinLength) above the neck center.
        dpP0.X = iFinLength * 0.33 : dpP0.Y = 0
        dpP1.X = iFinLength * 0.33 : dpP1.Y = 0.25
        dpP2.X = -radius : dpP2.Y = radius + iFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        ' Left petal edge mirrors the right about x = -r and meets it at the same tip.
        dpP0.X = -((iFinLength * 0.33) + (radius * 2)) : dpP0.Y = 0
        dpP1.X = -((iFinLength * 0.33) + (radius * 2)) : dpP1.Y = 0.25
        dpP2.X = -radius : dpP2.Y = radius + iFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        ' Grainline on x = -2r from 0.75 × iFinLength down to the neck height r.
        dpP0.X = -(radius * 2) : dpP0.Y = iFinLength * 0.75
        dpP1.X = -(radius * 2) : dpP1.Y = radius
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -radius : dpP0.Y = iFinLength / 2
        gsPieceName = "Petal Capelet"
        DrawStyleText(dpP0, 100)

        ' Facing on layer 104: a box from x = 1 to x = -(2r + 1) and up to radius + 8 around the
        ' same half-circle neck, with 1-unit ledges on y = 0 joining the box sides to the arc
        ' ends.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = 1 : dpP0.Y = 0
        dpP1.X = 1 : dpP1.Y = radius + 8
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(radius * 2 + 1) : dpP0.Y = 0
        dpP1.X = -(radius * 2 + 1) : dpP1.Y = radius + 8
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1 : dpP0.Y = radius + 8
        dpP1.X = -(radius * 2 + 1) : dpP1.Y = radius + 8
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(radius * 2 + 1) : dpP0.Y = 0
        dpP1.X = -(radius * 2) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -radius : dpP1.Y = radius
        dpP2.X = -radius * 2 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        ' Center front mark and grainline sit above the neck as on the main piece.
        dpP0.X = -radius : dpP0.Y = radius
        dpP1.X = -radius : dpP1.Y = radius + 6
        DrawCF(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        CircleMarking(dpP1)
        dpP0.X = -(radius * 2) : dpP0.Y = radius
        dpP1.X = -(radius * 2) : dpP1.Y = radius + 6
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -radius : dpP0.Y = 7
        gsPieceName = "Petal Capelet - Facing"
        DrawText(dpP0, 104)

        ' Binding on layer 101: a strip 0.75 tall and exactly FrontLength long, the half-circle
        ' neck length, with a grainline at -gd45Angle through its middle.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = FrontLength : dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)
        dpP0.X = FrontLength : dpP0.Y = 0.75
        dpP1.X = FrontLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = FrontLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = FrontLength / 2 : dpP0.Y = 0.25
        dpP1.X = FrontLength / 2 : dpP1.Y = 1
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
        dpP0.X = 1 : dpP0.Y = 0.375
        gsPieceName = "Petal Capelet - Neck Binding"
        DrawText(dpP0, 101)

        ' Seams per layer, then the facing is offset by (-2r, -17) and the binding by (0, -6); the
        ' main piece keeps its place.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack)
        dpP0.X = -(radius * 2) : dpP0.Y = -17
        SeparatePieces(104, dpP0)
        dpP0.X = 0 : dpP0.Y = -6
        SeparatePieces(101, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a cape (100), its lining (104) and a hood (101). Here radius is half the neck
    ''' circumference, not a circle radius. The cape has a stepped corner at the neck between x = -2
    ''' and x = -radius, across which a center back labeled A and B is drawn; that line's length,
    ''' iCirc, sizes the triangular hood.
    ''' </summary>
    Friend Sub WenchCape()
        ' radius is NeckCir / 2, e.g. 7.5 for NeckCir 15; with iFinLength 37 the shoulder line
        ' then sits at y = 44.5.
        Dim radius As Double = udtMeas.NeckCir / 2, iCirc As Double

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)

        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(udtMeas.Cb)
        'hem center back 
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = 0 : dpP1.Y = 0
        ' Center back on x = 0 from the hem at y = 0 up to iFinLength, with an open rectangle at
        ' its middle, then a 2-unit neck edge to the left.
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RectangleMarking(P3)
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = -2 : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)

        'back here 
        dpP0.X = -2 : dpP0.Y = iFinLength
        ' Marking from the step's inner corner along y = iFinLength to x = -0.7 × radius, with a
        ' filled rectangle at its middle.
        dpP1.X = -(radius * 0.7) : dpP1.Y = iFinLength
        DrawMarkings(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledRectangleMarking(P3)

        ' Four segments zigzag between y = iFinLength and iFinLength - 2, stepping 0.5 right from
        ' x = -0.7 × radius, so the mark is 2 wide; the lining repeats it in the same place.
        dpP0.X = -(radius * 0.7) : dpP0.Y = iFinLength
        dpP1.X = -(radius * 0.7 - 0.5) : dpP1.Y = iFinLength - 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius * 0.7 - 0.5) : dpP0.Y = iFinLength - 2
        dpP1.X = -(radius * 0.7 - 1) : dpP1.Y = iFinLength
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius * 0.7 - 1) : dpP0.Y = iFinLength
        dpP1.X = -(radius * 0.7 - 1.5) : dpP1.Y = iFinLength - 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius * 0.7 - 1.5) : dpP0.Y = iFinLength - 2
        dpP1.X = -(radius * 0.7 - 2) : dpP1.Y = iFinLength
        DrawMarkings(dpP0, dpP1)

        ' Marking along x = -radius from 0.3 × radius to radius - 2 above iFinLength, e.g. y 39.25
        ' to 42.5 for radius 7.5 and iFinLength 37, with a filled rectangle at its middle.
        dpP0.X = -radius : dpP0.Y = iFinLength + radius * 0.3
        dpP1.X = -radius : dpP1.Y = iFinLength + (radius - 2)
        DrawMarkings(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledRectangleMarking(P3)
        ' Short edge on x = -radius from the shoulder line down 2 to the step.
        dpP0.X = -radius : dpP0.Y = iFinLength + radius
        dpP1.X = -radius : dpP1.Y = iFinLength + (radius - 2)
        AddLineBP(dpP0, dpP1)

        ' Second zigzag: four segments swing 2 left of x = -radius and back, rising 0.5 each,
        ' starting 0.3 × radius above iFinLength.
        dpP0.X = -radius : dpP0.Y = iFinLength + radius * 0.3
        dpP1.X = -(radius + 2) : dpP1.Y = iFinLength + radius * 0.3 + 0.5
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius + 2) : dpP0.Y = iFinLength + radius * 0.3 + 0.5
        dpP1.X = -radius : dpP1.Y = iFinLength + radius * 0.3 + 1
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -radius : dpP0.Y = iFinLength + radius * 0.3 + 1
        dpP1.X = -(radius + 2) : dpP1.Y = iFinLength + radius * 0.3 + 1.5
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius + 2) : dpP0.Y = iFinLength + radius * 0.3 + 1.5
        dpP1.X = -radius : dpP1.Y = iFinLength + radius * 0.3 + 2
        DrawMarkings(dpP0, dpP1)

        'here 
        dpP0.X = -2 : dpP0.Y = iFinLength + (radius - 2)
        ' The step rises on x = -2 from iFinLength to iFinLength + radius - 2, then runs across to
        ' x = -radius; each edge gets a filled circle at its middle.
        dpP1.X = -2 : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledCircleMarking(P3)

        dpP0.X = -radius : dpP0.Y = iFinLength + (radius - 2)
        dpP1.X = -2 : dpP1.Y = iFinLength + (radius - 2)
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledCircleMarking(P3)

        ' Shoulder along y = iFinLength + radius, iFinLength long, starting at x = -radius.
        dpP0.X = -radius : dpP0.Y = iFinLength + radius
        dpP1.X = -(radius + iFinLength) : dpP1.Y = iFinLength + radius
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RectangleMarking(P3)

        'crown symmetry
        dpP0.X = 0 : dpP0.Y = 0
        ' Outer hem arc from the center back foot (0, 0) to the shoulder's far end; the second
        ' point 0.25 along y = 0 makes it leave the center back nearly square.
        dpP1.X = -0.25 : dpP1.Y = 0
        dpP2.X = -(radius + iFinLength) : dpP2.Y = iFinLength + radius
        AddArcBP(dpP0, dpP1, dpP2)
        ' Diagonal grainline on the line from the arc midpoint to (-radius, iFinLength), pulled 2
        ' in from both ends.
        LocateMidArc(dpP0, dpP1, dpP2, P0)
        dpP0.X = -radius : dpP0.Y = iFinLength
        Locate(P0, dpP0, 2, P1)
        Locate(dpP0, P0, 2, P2)
        DrawGrainline(P1, P2)

        ' Second grainline parallel to the center back, 3 in from it.
        dpP0.X = -3 : dpP0.Y = iFinLength - 2
        dpP1.X = -3 : dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)

        ' P0 lies 2 along the diagonal from (-radius, iFinLength) toward the step's top corner
        ' dpP1; the mirrored center back runs from dpP1 to P0, and its ends are circled and
        ' labeled A at dpP1 and B at P0.
        dpP0.X = -radius : dpP0.Y = iFinLength
        dpP1.X = -2 : dpP1.Y = iFinLength + (radius - 2)
        Locate(dpP0, dpP1, 2, P0)
        DrawCB(dpP1, P0)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        CircleMarking(P0)
        CircleMarking(dpP1)
        dpP0.X = P0.X + 0.25 : dpP0.Y = P0.Y
        ' gsPieceName serves as the text for the A and B labels and is reset to the piece name
        ' before DrawStyleText.
        gsPieceName = "B"
        AddText(dpP0, gsPieceName, 0, 0.5)
        dpP0.X = dpP1.X + 0.25 : dpP0.Y = dpP1.Y
        gsPieceName = "A"
        AddText(dpP0, gsPieceName, 0, 0.5)

        ' iCirc is the diagonal between the two corners, (radius - 2) × √2, less the 2 inset;
        ' radius 7.5 gives 5.5 × 1.414 - 2 ≈ 5.78.
        iCirc = LINELENGTH(dpP1, P0)

        dpP0.X = -radius : dpP0.Y = iFinLength / 2
        gsPieceName = "Wench Cape"
        DrawStyleText(dpP0, 100)

        ' Lining on layer 104 keeps the full corner: its neck edge runs straight from x = 0 to
        ' -radius and its edge on x = -radius rises straight to the shoulder, with no step and no
        ' center back across it; zigzags, shoulder, hem arc and grainlines repeat the cape's.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'hem center back 
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RectangleMarking(P3)
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = -radius : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledRectangleMarking(P3)

        dpP0.X = -(radius * 0.7) : dpP0.Y = iFinLength
        dpP1.X = -(radius * 0.7 - 0.5) : dpP1.Y = iFinLength - 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius * 0.7 - 0.5) : dpP0.Y = iFinLength - 2
        dpP1.X = -(radius * 0.7 - 1) : dpP1.Y = iFinLength
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius * 0.7 - 1) : dpP0.Y = iFinLength
        dpP1.X = -(radius * 0.7 - 1.5) : dpP1.Y = iFinLength - 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius * 0.7 - 1.5) : dpP0.Y = iFinLength - 2
        dpP1.X = -(radius * 0.7 - 2) : dpP1.Y = iFinLength
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -radius : dpP0.Y = iFinLength + radius
        dpP1.X = -radius : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledRectangleMarking(P3)
        dpP0.X = -radius : dpP0.Y = iFinLength + radius * 0.3
        dpP1.X = -(radius + 2) : dpP1.Y = iFinLength + radius * 0.3 + 0.5
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius + 2) : dpP0.Y = iFinLength + radius * 0.3 + 0.5
        dpP1.X = -radius : dpP1.Y = iFinLength + radius * 0.3 + 1
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -radius : dpP0.Y = iFinLength + radius * 0.3 + 1
        dpP1.X = -(radius + 2) : dpP1.Y = iFinLength + radius * 0.3 + 1.5
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(radius + 2) : dpP0.Y = iFinLength + radius * 0.3 + 1.5
        dpP1.X = -radius : dpP1.Y = iFinLength + radius * 0.3 + 2
        DrawMarkings(dpP0, dpP1)

        'shoulder
        dpP0.X = -radius : dpP0.Y = iFinLength + radius
        dpP1.X = -(radius + iFinLength) : dpP1.Y = iFinLength + radius
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RectangleMarking(P3)

        'crown symmetry
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -0.25 : dpP1.Y = 0
        dpP2.X = -(radius + iFinLength) : dpP2.Y = iFinLength + radius
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P0)
        dpP0.X = -radius : dpP0.Y = iFinLength
        Locate(P0, dpP0, 2, P1)
        Locate(dpP0, P0, 2, P2)
        DrawGrainline(P1, P2)

        dpP0.X = -3 : dpP0.Y = iFinLength - 2
        dpP1.X = -3 : dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -radius : dpP0.Y = iFinLength / 2
        gsPieceName = "Wench Cape Lining"
        DrawText(dpP0, 104)

        ' Hood on layer 101: a right triangle with both legs iCirc + radius, e.g. 5.78 + 7.5 ≈
        ' 13.28, right angle at the top left, with circles at the top, at y = radius on the
        ' vertical leg and at x = iCirc on the top leg.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0 : dpP0.Y = iCirc + radius
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        dpP0.X = 0 : dpP0.Y = radius
        CircleMarking(dpP0)

        dpP0.X = 0 : dpP0.Y = iCirc + radius
        dpP1.X = iCirc + radius : dpP1.Y = iCirc + radius
        AddLineBP(dpP0, dpP1)
        dpP0.X = iCirc : dpP0.Y = iCirc + radius
        CircleMarking(dpP0)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = iCirc + radius : dpP1.Y = iCirc + radius
        AddLineBP(dpP0, dpP1)
        ' Grainline on the line from the top-left corner to the hypotenuse midpoint, each end
        ' pulled 1 inward; P0 moves first, and P1 then steps toward the moved P0, which lies on
        ' the same line.
        LocateMid(dpP0, dpP1, P1)
        P0.X = 0 : P0.Y = iCirc + radius
        Locate(P0, P1, 1, P0)
        Locate(P1, P0, 1, P1)
        DrawGrainline(P0, P1)

        dpP0.X = radius / 2 : dpP0.Y = iCirc + radius - 3
        gsPieceName = "Wench Cape Hood"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront)
        ' Offsets: the lining goes right by iFinLength + radius + 3, the cape's full width plus 3;
        ' the hood 5 right and down by its own height.
        dpP0.X = iFinLength + (radius + 3) : dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = 5 : dpP0.Y = -(iCirc + radius)
        SeparatePieces(101, dpP0)
    End Sub

    Friend Sub PleatedShrug()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)

        Dim iNumPleats As Integer = 2, pWidth As Double = 1, ExtraPleat As Double
        ' ExtraPleat is 2 × (1 × 2) + 3 = 7 with these values and is added to the height;
        ' iFinLength 37 makes the piece 44 tall with the middle pleat at y = 22.
        ExtraPleat = iNumPleats * (pWidth * 2) + 3
        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(udtMeas.Cb)

        'cf path 
        dpP0.X = FChest / 2 : dpP0.Y = iFinLength + ExtraPleat + udtSetting.SeamAll
        dpP1.X = FChest / 2 : dpP1.Y = -udtSetting.SeamAll
        ' Center front on x = FChest / 2, extended by SeamAll past the top and bottom edges.
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        'pleat labels and markers 
        dpP0.X = (FChest / 2) - 0.125 : dpP0.Y = 2
        ' Fold text 0.125 inside the center front, 2 above the bottom.
        DrawFoldlineText(dpP0)

        ' Middle pleat: center line at half height with markings pWidth above and below; example y
        ' 22 with markings at 21 and 23.
        dpP0.X = FChest / 2 : dpP0.Y = (iFinLength + ExtraPleat) / 2
        dpP1.X = 0 : dpP1.Y = (iFinLength + ExtraPleat) / 2
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = FChest / 2 : dpP0.Y = (iFinLength + ExtraPleat) / 2 + pWidth
        dpP1.X = 0 : dpP1.Y = (iFinLength + ExtraPleat) / 2 + pWidth
        DrawMarkings(dpP0, dpP1)

        dpP0.X = FChest / 2 : dpP0.Y = (iFinLength + ExtraPleat) / 2 - pWidth
        dpP1.X = 0 : dpP1.Y = (iFinLength + ExtraPleat) / 2 - pWidth
        DrawMarkings(dpP0, dpP1)


        ' Upper pleat centered pWidth + 2.5 above the middle, with markings 1 either side at
        ' pWidth + 1.5 and pWidth + 3.5; example center 25.5, markings 24.5 and 26.5. The lower
        ' pleat mirrors it at 18.5, with 17.5 and 19.5.
        dpP0.X = FChest / 2 : dpP0.Y = (iFinLength + ExtraPleat) / 2 + (pWidth + 2.5)
        dpP1.X = 0 : dpP1.Y = (iFinLength + ExtraPleat) / 2 + (pWidth + 2.5)
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = FChest / 2 : dpP0.Y = (iFinLength + ExtraPleat) / 2 + (pWidth + 1.5)
        dpP1.X = 0 : dpP1.Y = (iFinLength + ExtraPleat) / 2 + (pWidth + 1.5)
        DrawMarkings(dpP0, dpP1)
        dpP0.X = FChest / 2 : dpP0.Y = (iFinLength + ExtraPleat) / 2 + (pWidth + 3.5)
        dpP1.X = 0 : dpP1.Y = (iFinLength + ExtraPleat) / 2 + (pWidth + 3.5)
        DrawMarkings(dpP0, dpP1)

        dpP0.X = FChest / 2 : dpP0.Y = (iFinLength + ExtraPleat) / 2 - (pWidth + 2.5)
        dpP1.X = 0 : dpP1.Y = (iFinLength + ExtraPleat) / 2 - (pWidth + 2.5)
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = FChest / 2 : dpP0.Y = (iFinLength + ExtraPleat) / 2 - (pWidth + 1.5)
        dpP1.X = 0 : dpP1.Y = (iFinLength + ExtraPleat) / 2 - (pWidth + 1.5)
        DrawMarkings(dpP0, dpP1)
        dpP0.X = FChest / 2 : dpP0.Y = (iFinLength + ExtraPleat) / 2 - (pWidth + 3.5)
        dpP1.X = 0 : dpP1.Y = (iFinLength + ExtraPleat) / 2 - (pWidth + 3.5)
        DrawMarkings(dpP0, dpP1)

        'sf path 
        dpP0.X = 0 : dpP0.Y = iFinLength + ExtraPleat
        ' Top edge with a circle at its midpoint P9, which is kept for the vertical marking drawn
        ' with the bottom edge.
        dpP1.X = FChest / 2 : dpP1.Y = iFinLength + ExtraPleat
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P9)
        CircleMarking(P9)

        'side seam back
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = iFinLength + ExtraPleat
        ' Side seam on x = 0 with left notches 2 in from each end.
        AddLineBP(dpP0, dpP1)

        P3.X = 0 : P3.Y = 2
        LeftNotch(P3)
        P3.X = 0 : P3.Y = iFinLength + ExtraPleat - 2
        LeftNotch(P3)

        'upper back 
        dpP0.X = FChest / 2 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        ' Bottom edge; its midpoint P10 and P9 give a vertical marking across the whole piece at x
        ' = FChest / 4.
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)
        DrawMarkings(P9, P10)

        dpP0.X = FChest / 2 / 2 : dpP0.Y = 2
        gsPieceName = "Pleated Twist Wrap"
        DrawStyleText(dpP0, 100)

        ' One layer only, so no SeparatePieces call follows.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront)
    End Sub

    ''' <summary>
    ''' Draws a collar (100) and seven straight strips of height 0.4 × LegLength: five bands (101,
    ''' 102, 104, 107, 103) each as long as one arc drawn on the collar, a neck band (105) as long
    ''' as the trimmed neckline, and a neck bow (106) 8 long. Each band's edge midpoints carry the
    ''' same symbol as the midpoint of its arc, so strips can be matched to the collar.
    ''' </summary>
    Friend Sub PleatedCapelet()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)

        Dim radius As Double = udtMeas.NeckCir / (2 * Math.PI)
        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(udtMeas.Cb)

        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = -0.25 : dpP1.Y = iFinLength
        dpP2.X = -(radius * 2) : dpP2.Y = iFinLength + radius * 2
        ' P0 is 1 along the full neck arc from the center front and P1 1.25 along; redrawing from
        ' P0 trims the first unit off the neckline, and DPt is the remaining length.
        LocatePtArc(dpP0, dpP1, dpP2, 1, P0)
        LocatePtArc(dpP0, dpP1, dpP2, 1.25, P1)
        AddArcBP(P0, P1, dpP2)
        Dim DPt As Double = LENGTHOFARC(P0, P1, dpP2)

        LocateMidArc(P0, P1, dpP2, P10)
        XMarking(P10)

        ' Outer edge from the center back's far end, leaving nearly straight down via a point 0.25
        ' below, to (P0.X - 1, 0); ArcLength5 is its length and a star marks its midpoint.
        dpP0.X = -(radius * 2 + iFinLength) : dpP0.Y = iFinLength + radius * 2
        dpP1.X = dpP0.X : dpP1.Y = dpP0.Y - 0.25
        dpP2.X = P0.X - 1 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        ArcLength5 = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        StarMarking(P10)

        ' Front edge from P0 down to the outer edge's end; P2 to P5 divide it at 20, 40, 60 and 80
        ' percent as start points for the inner arcs.
        dpP1.X = P0.X - 1 : dpP1.Y = 0
        AddLineBP(P0, dpP1)
        LegLength = LINELENGTH(P0, dpP1)
        Locate(P0, dpP1, LegLength * 0.2, P2)
        Locate(P0, dpP1, LegLength * 0.4, P3)
        Locate(P0, dpP1, LegLength * 0.6, P4)
        Locate(P0, dpP1, LegLength * 0.8, P5)

        ' Center back along y = iFinLength + 2r from the neck end to the outer edge's start,
        ' extended by SeamAll at both ends.
        dpP0.X = -(radius * 2 - udtSetting.SeamAll) : dpP0.Y = iFinLength + (radius * 2)
        dpP1.X = -(radius * 2 + iFinLength + udtSetting.SeamAll) : dpP1.Y = iFinLength + (radius * 2)
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' LegLength is now the extended center back, iFinLength + 2 × SeamAll, and P6 to P9 are
        ' measured from its seam-extended neck end; iFinLength 37 and SeamAll 0.5 give 38, with P6
        ' 7.6 from that end.
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLength * 0.2, P6)
        Locate(dpP0, dpP1, LegLength * 0.4, P7)
        Locate(dpP0, dpP1, LegLength * 0.6, P8)
        Locate(dpP0, dpP1, LegLength * 0.8, P9)

        ' Inner arcs join P2–P6, P3–P7, P4–P8 and P5–P9, each bending through a point 0.25 below
        ' its center back end; their lengths fill ArcLength1 to ArcLength4 and each midpoint gets
        ' its own symbol.
        dpP0.X = P6.X : dpP0.Y = P6.Y - 0.25
        DrawArcMarkings(P2, dpP0, P6)
        ArcLength1 = LENGTHOFARC(P2, dpP0, P6)
        LocateMidArc(P2, dpP0, P6, P10)
        CircleMarking(P10)
        dpP0.X = P7.X : dpP0.Y = P7.Y - 0.25
        DrawArcMarkings(P3, dpP0, P7)
        ArcLength2 = LENGTHOFARC(P3, dpP0, P7)
        LocateMidArc(P3, dpP0, P7, P10)
        RectangleMarking(P10)
        dpP0.X = P8.X : dpP0.Y = P8.Y - 0.25
        DrawArcMarkings(P4, dpP0, P8)
        ArcLength3 = LENGTHOFARC(P4, dpP0, P8)
        LocateMidArc(P4, dpP0, P8, P10)
        FilledCircleMarking(P10)
        dpP0.X = P9.X : dpP0.Y = P9.Y - 0.25
        DrawArcMarkings(P5, dpP0, P9)
        ArcLength4 = LENGTHOFARC(P5, dpP0, P9)
        LocateMidArc(P5, dpP0, P9, P10)
        FilledRectangleMarking(P10)

        dpP0.X = -(iFinLength - 5) : dpP0.Y = iFinLength / 2
        gsPieceName = "Pleated Capelet - Collar"
        DrawStyleText(dpP0, 100)

        ' Band 1 is ArcLength1 long and LegLength × 0.2 × 2 tall, e.g. 15.2 for LegLength 38, with
        ' a mirrored center back at x = -ArcLength1 extended by SeamAll, and circles on the long
        ' edges matching the first inner arc.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -ArcLength1 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength1 : dpP1.Y = (LegLength * 0.2 * 2) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength1 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -ArcLength1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)

        dpP0.X = -(ArcLength1 - 2) : dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 1"
        DrawText(dpP0, 101)

        ' Bands 2 to 5 repeat band 1's shape with ArcLength2 to ArcLength5 and their matching
        ' symbols.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -ArcLength2 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength2 : dpP1.Y = (LegLength * 0.2 * 2) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength2 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -ArcLength2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        dpP0.X = -(ArcLength2 - 2) : dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 2"
        DrawText(dpP0, 102)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -ArcLength3 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength3 : dpP1.Y = (LegLength * 0.2 * 2) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength3 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledCircleMarking(P10)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -ArcLength3 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledCircleMarking(P10)

        dpP0.X = -(ArcLength3 - 2) : dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 3"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -ArcLength4 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength4 : dpP1.Y = (LegLength * 0.2 * 2) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength4 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledRectangleMarking(P10)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -ArcLength4 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        FilledRectangleMarking(P10)

        dpP0.X = -(ArcLength4 - 2) : dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 4"
        DrawText(dpP0, 107)

        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -ArcLength5 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -ArcLength5 : dpP1.Y = (LegLength * 0.2 * 2) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -ArcLength5 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        StarMarking(P10)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -ArcLength5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        StarMarking(P10)

        dpP0.X = -(ArcLength5 - 2) : dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Band 5"
        DrawText(dpP0, 103)

        ' Neck band: same height, DPt long, with a right notch at the middle of its x = 0 end and
        ' X marks matching the collar's neckline.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        dpP0.X = -DPt : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -DPt : dpP1.Y = (LegLength * 0.2 * 2) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -DPt : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        XMarking(P10)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -DPt : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        XMarking(P10)

        dpP0.X = -(DPt - 2) : dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Neck Band"
        DrawText(dpP0, 105)

        ' Neck bow: same height, fixed length 8, notched like the neck band but with no matching
        ' marks.
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        dpP0.X = -8 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -8 : dpP1.Y = (LegLength * 0.2 * 2) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = LegLength * 0.2 * 2
        dpP1.X = -8 : dpP1.Y = LegLength * 0.2 * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -8 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -7 : dpP0.Y = LegLength * 0.2
        gsPieceName = "Pleated Capelet - Neck Bow"
        DrawText(dpP0, 106)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront)

        ' The nth strip is offset down by n × (0.4 × LegLength + 2), one strip height plus a gap
        ' of 2 per row; the neck bow shares the neck band's row, shifted left by DPt + 2.
        dpP0.X = 0 : dpP0.Y = -((LegLength * 0.2 * 2) + 2)
        SeparatePieces(101, dpP0)
        dpP0.X = 0 : dpP0.Y = -((LegLength * 0.4 * 2) + 4)
        SeparatePieces(102, dpP0)
        dpP0.X = 0 : dpP0.Y = -((LegLength * 0.6 * 2) + 6)
        SeparatePieces(104, dpP0)
        dpP0.X = 0 : dpP0.Y = -((LegLength * 0.8 * 2) + 8)
        SeparatePieces(107, dpP0)
        dpP0.X = 0 : dpP0.Y = -((LegLength * 1 * 2) + 10)
        SeparatePieces(103, dpP0)
        dpP0.X = 0 : dpP0.Y = -((LegLength * 1.2 * 2) + 12)
        SeparatePieces(105, dpP0)
        dpP0.X = -(DPt + 2) : dpP0.Y = -((LegLength * 1.2 * 2) + 12)
        SeparatePieces(106, dpP0)
    End Sub

    ''' <summary>
    ''' Draws three cape layers, a collar and a neck bow. Layers 2 and 3 share layer 1's neckline
    ''' and center front but end at curves cut across at two-thirds and one-third of the way down;
    ''' FrontLength, the neck arc length, sizes the collar and the bow.
    ''' </summary>
    Friend Sub LayeredCape()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Dim radius As Double = udtMeas.NeckCir / (2 * Math.PI)
        Dim FrontLength As Double
        ' This local shadows the module field of the same name, so the field is not updated by
        ' this sub.
        Dim iFinLength As Integer

        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(udtMeas.Cb)
        'top layer - square out at front waist - pleat
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = -0.25 : dpP1.Y = iFinLength
        dpP2.X = -(radius * 2) : dpP2.Y = iFinLength + radius * 2
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)

        ' Outer edge of layer 1 from the center back's far end, leaving nearly straight down, to
        ' the center front foot at (0, 0).
        dpP0.X = -(radius * 2 + iFinLength) : dpP0.Y = iFinLength + radius * 2
        dpP1.X = dpP0.X : dpP1.Y = dpP0.Y - 0.25
        dpP2.X = 0 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        'cf line 
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' P2 and P3 are one third and two thirds down the center front from the neck; iFinLength
        ' 37 puts them near y = 24.79 and 12.21.
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLength * 0.33, P2)
        Locate(dpP0, dpP1, LegLength * 0.67, P3)
        'hem 
        dpP0.X = -(radius * 2 - udtSetting.SeamAll) : dpP0.Y = iFinLength + (radius * 2)
        dpP1.X = -(radius * 2 + iFinLength + udtSetting.SeamAll) : dpP1.Y = iFinLength + (radius * 2)
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' LegLength becomes the seam-extended center back length, and P6 and P7 are measured from
        ' its neck end.
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLength * 0.33, P6)
        Locate(dpP0, dpP1, LegLength * 0.67, P7)

        dpP0.X = -(udtSetting.CollarWidth * 2) : dpP0.Y = iFinLength / 2
        gsPieceName = "Layered Cape - Layer 1"
        DrawStyleText(dpP0, 100)

        ' Layer 2 (102): same neck arc, center front down to P3, and a curve from P3 via a point
        ' 0.25 below P7 to P7 on the center back, which stops SeamAll past P7.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        'saddle 
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = -0.25 : dpP1.Y = iFinLength
        dpP2.X = -(radius * 2) : dpP2.Y = iFinLength + radius * 2
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)
        dpP0.X = P7.X : dpP0.Y = P7.Y - 0.25
        AddArcBP(P3, dpP0, P7)
        dpP1.X = 0 : dpP1.Y = iFinLength
        AddLineBP(P3, dpP1)

        'saddle hem 
        dpP0.X = -(radius * 2 - udtSetting.SeamAll) : dpP0.Y = iFinLength + (radius * 2)
        dpP1.X = P7.X - udtSetting.SeamAll : dpP1.Y = P7.Y
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP0.X = -8 : dpP0.Y = P3.Y + 5
        gsPieceName = "Layered Cape - Layer 2"
        DrawText(dpP0, 102)

        ' Layer 3 (104) ends at P2 and P6, one third down, so it is the shortest layer;
        ' FrontLength is measured on this copy of the neck arc, whose points match layer 1's.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'sb here 
        dpP0.X = 0 : dpP0.Y = iFinLength
        dpP1.X = -0.25 : dpP1.Y = iFinLength
        dpP2.X = -(radius * 2) : dpP2.Y = iFinLength + radius * 2
        AddArcBP(dpP0, dpP1, dpP2)
        FrontLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)

        dpP0.X = P6.X : dpP0.Y = P6.Y - 0.25
        AddArcBP(P2, dpP0, P6)
        dpP1.X = 0 : dpP1.Y = iFinLength
        AddLineBP(P2, dpP1)
        dpP0.X = -(radius * 2 - udtSetting.SeamAll) : dpP0.Y = iFinLength + (radius * 2)
        dpP1.X = P6.X - udtSetting.SeamAll : dpP1.Y = P6.Y
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = -6 : dpP0.Y = P2.Y + 5
        gsPieceName = "Layered Cape - Layer 3"
        DrawText(dpP0, 104)

        ' Collar on layer 101: mirrored center back at x = 0, CollarWidth tall plus SeamAll at
        ' each end; the lower edge is FrontLength long with a circle at its middle, the upper edge
        ' runs flat for 2 then curves up 2 to (FrontLength + 1, CollarWidth + 2), and a slanted
        ' end joins the two.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        'collar
        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 2 : dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2 : dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 2.25 : dpP1.Y = udtSetting.CollarWidth
        dpP2.X = FrontLength + 1 : dpP2.Y = udtSetting.CollarWidth + 2
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = FrontLength : dpP0.Y = 0
        dpP1.X = FrontLength + 1 : dpP1.Y = udtSetting.CollarWidth + 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = FrontLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        CircleMarking(P10)

        dpP0.X = FrontLength / 2 : dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = "Layered Cape - Collar"
        DrawText(dpP0, 101)
        ' Neck bow: 4 tall and FrontLength + 15 long, mirrored at x = 0, with circles FrontLength
        ' / 2 along each long edge.
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        'neck bow 
        dpP0.X = FrontLength + 15 : dpP0.Y = 0
        dpP1.X = FrontLength + 15 : dpP1.Y = 4
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = 4 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP0.X = 0 : dpP0.Y = 4
        dpP1.X = FrontLength + 15 : dpP1.Y = 4
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, FrontLength / 2, P10)
        CircleMarking(P10)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = FrontLength + 15 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, FrontLength / 2, P10)
        CircleMarking(P10)

        dpP0.X = (FrontLength + 15) / 2 : dpP0.Y = 2
        gsPieceName = "Layered Cape - Neck Bow"
        DrawText(dpP0, 107)

        ' Offsets: collar 5 right, layer 2 to x = P7.X and down iFinLength + 5, layer 3 down
        ' iFinLength + 8, bow 5 right and 10 down.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack)
        dpP0.X = 5 : dpP0.Y = 0
        SeparatePieces(101, dpP0)
        dpP0.X = P7.X : dpP0.Y = -(iFinLength + 5)
        SeparatePieces(102, dpP0)
        dpP0.X = 0 : dpP0.Y = -(iFinLength + 8)
        SeparatePieces(104, dpP0)
        dpP0.X = 5 : dpP0.Y = -10
        SeparatePieces(107, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a front (100), a back (104) and a collar (101). Front and back share the shoulder,
    ''' side and hem lines and their markers; the front neck is a dipped arc from x = 1.5 × radius
    ''' to -1.5 × radius, while the back neck runs from a mirrored center back at x = 0 through the
    ''' same low point to -1.5 × radius. Seams go on each piece as soon as it is drawn.
    ''' </summary>
    Friend Sub CrossoverWrap()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        ' radius uses NeckCir less 1: NeckCir 15 gives 14 / (2π) ≈ 2.23, so the neck dips 0.75 ×
        ' radius ≈ 1.67 and spans 3 × radius ≈ 6.68.
        Dim radius As Double = (udtMeas.NeckCir - 1) / (2 * Math.PI), FrontLength As Double
        ' Local shadow of the module field, as in LayeredCape.
        Dim iFinLength As Integer

        iFinLength = Math.Abs(FrontFinLength)
        iFinLength = iFinLength + CInt(udtMeas.Cb)

        'draw in at center front
        dpP0.X = -2 : dpP0.Y = -(radius * 0.5)
        ' Front edge slants from (-2, -0.5 × radius) up to 2 past the neck's right end; a 2-unit
        ' step on y = iFinLength links it to the neck, with a circle at the outer corner.
        dpP1.X = (radius * 1.5) + 2 : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = (radius * 1.5) : dpP0.Y = iFinLength
        dpP1.X = (radius * 1.5) + 2 : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        ' Neck arc dips to (0, iFinLength - 0.75 × radius); FrontLength is its length, and the
        ' filled rectangle at the low point matches the collar's far end.
        dpP0.X = radius * 1.5 : dpP0.Y = iFinLength
        dpP1.X = 0 : dpP1.Y = iFinLength - radius * 0.75
        dpP2.X = -(radius * 1.5) : dpP2.Y = iFinLength
        AddArcBP(dpP0, dpP1, dpP2)
        FrontLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        FilledRectangleMarking(dpP1)

        ' Shoulder line to x = -FChest; Locate then overwrites dpP1 with the point 2 along from
        ' the neck, where a circle goes.
        dpP0.X = -(radius * 1.5) : dpP0.Y = iFinLength
        dpP1.X = -FChest : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, 2, dpP1)
        CircleMarking(dpP1)

        ' Side on x = -FChest from a quarter of iFinLength up to the shoulder, with a rectangle
        ' iFinLength × 0.125 above its lower end; the hem slants back to the front edge's foot.
        dpP0.X = -FChest : dpP0.Y = iFinLength * 0.25
        dpP1.X = -FChest : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, iFinLength * 0.125, P10)
        RectangleMarking(P10)

        dpP0.X = -FChest : dpP0.Y = iFinLength * 0.25
        dpP1.X = -2 : dpP1.Y = -(radius * 0.5)
        AddLineBP(dpP0, dpP1)

        dpP0.X = -FChest / 4 : dpP0.Y = iFinLength / 2
        gsPieceName = "Crossover Wrap - Front"
        DrawStyleText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'draw in at center back
        dpP0.X = 0 : dpP0.Y = -(radius * 0.5) - udtSetting.SeamAll
        ' Mirrored center back on x = 0 from the hem point at -0.5 × radius to the neck low point,
        ' extended by SeamAll at both ends; a filled circle marks the neck end to match the
        ' collar's start.
        dpP1.X = 0 : dpP1.Y = (iFinLength - radius * 0.75) + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP1.X = 0 : dpP1.Y = iFinLength - radius * 0.75
        FilledCircleMarking(dpP1)

        ' Back neck from the low point, leaving nearly flat via a point 0.25 to the left, to the
        ' same shoulder point as the front.
        dpP0.X = 0 : dpP0.Y = iFinLength - radius * 0.75
        dpP1.X = -0.25 : dpP1.Y = iFinLength - radius * 0.75
        dpP2.X = -(radius * 1.5) : dpP2.Y = iFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        ' Shoulder, side and hem repeat the front's, with the hem ending on the center back
        ' instead of at x = -2.
        dpP0.X = -(radius * 1.5) : dpP0.Y = iFinLength
        dpP1.X = -FChest : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, 2, dpP1)
        CircleMarking(dpP1)

        dpP0.X = -FChest : dpP0.Y = iFinLength * 0.25
        dpP1.X = -FChest : dpP1.Y = iFinLength
        AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, iFinLength * 0.125, P10)
        RectangleMarking(P10)

        dpP0.X = -FChest : dpP0.Y = iFinLength * 0.25
        dpP1.X = 0 : dpP1.Y = -(radius * 0.5)
        AddLineBP(dpP0, dpP1)

        dpP0.X = -FChest / 4 : dpP0.Y = iFinLength / 2
        gsPieceName = "Crossover Wrap - Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack)


        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        'collar
        dpP0.X = 0 : dpP0.Y = 0
        ' Collar 6 tall: its x = 0 end has a filled circle at the base and a left notch at the
        ' middle, and the mirrored center front at x = FrontLength has a filled rectangle at its
        ' base, so the base length equals the front neck arc.
        dpP1.X = 0 : dpP1.Y = 6
        AddLineBP(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        LocateMid(dpP0, dpP1, P10)
        LeftNotch(P10)
        dpP0.X = 0 : dpP0.Y = 6
        dpP1.X = FrontLength : dpP1.Y = 6
        AddLineBP(dpP0, dpP1)
        dpP0.X = FrontLength : dpP0.Y = 6 + udtSetting.SeamAll
        dpP1.X = FrontLength : dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP1.X = FrontLength : dpP1.Y = 0
        FilledRectangleMarking(dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = FrontLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = FrontLength / 2 : dpP0.Y = 3
        gsPieceName = "Crossover Wrap - Collar"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront)

        ' Offsets: back FChest + 8 to the right, collar 10 down.
        dpP0.X = FChest + 8 : dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = 0 : dpP0.Y = -10
        SeparatePieces(101, dpP0)
    End Sub

    ''' <summary>
    ''' Draws one cloak piece from the center front neck point, a back neck point found along the
    ''' neck curve at the combined front and back neck length, a center front down to -FinLength and
    ''' a horizontal center back. After drawing the back neck arc it resets gdFNeckLength and
    ''' gdBNeckLength to half that arc's length.
    ''' </summary>
    Friend Sub GatheredCloak()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Neck points start at the neck depths below the Cf and Cb measurements, with the back
        ' neck gdBodyWidth to the left; CbNeckPt is replaced later by LocatePtArc.
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        ' Negative so the center front hem lies FinLength below y = 0.
        FrontFinLength = -udtSetting.FinLength

        ' These calls run before the LocatePtArc step, which reads gdpFNeckPt, gdFNeckLength and
        ' gdBNeckLength.
        CalcNeckline()
        CalcNeckShoulderPoints()
        GetExtensions(FExtension, 0) 'there is no BExtension

        CalcNeckLength(CfNeckPt, CbNeckPt)

        CfHem.X = 0
        CfHem.Y = FrontFinLength
        ' HemAllowance takes SeamAll here and is passed to DrawCenterFront.
        HemAllowance = udtSetting.SeamAll
        'front 
        dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y
        ' CbNeckPt becomes the point gdFNeckLength + gdBNeckLength along the curve from CfNeckPt
        ' through a point 0.25 to its left toward gdpFNeckPt, and is then raised by gdBNeckLength.
        LocatePtArc(CfNeckPt, dpP1, gdpFNeckPt, (gdFNeckLength + gdBNeckLength), CbNeckPt)
        CbNeckPt.Y = CbNeckPt.Y + gdBNeckLength
        ' Back hem lies left of the raised back neck point by its height plus FinLength, the same
        ' drop as from that height to the front hem at -FinLength; CbNeckPt (-10, 14) and
        ' FinLength 30 give CbHem (-54, 14).
        CbHem.X = CbNeckPt.X - ((CbNeckPt.Y) + udtSetting.FinLength)
        CbHem.Y = CbNeckPt.Y

        DrawCenterFront(FrontFinLength, FExtension, HemAllowance, 100, colUFront)

        'rotate and locate arc draw back neckline 
        dpP1.X = CbNeckPt.X : dpP1.Y = CbNeckPt.Y - 0.25
        ' Back neckline from CfNeckPt to the new CbNeckPt, bending via a point 0.25 below it; its
        ' length is split evenly into gdFNeckLength and gdBNeckLength, replacing the values used
        ' above.
        AddArcBP(CfNeckPt, dpP1, CbNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, CbNeckPt) / 2
        gdBNeckLength = gdFNeckLength

        ' Center back runs level from the back neck point to CbHem, and the hem arc goes from
        ' CfHem, leaving nearly level via a point 0.25 to its left, to CbHem.
        AddLineBP(CbNeckPt, CbHem)
        dpP1.X = CfHem.X - 0.25 : dpP1.Y = CfHem.Y
        AddArcBP(CfHem, dpP1, CbHem)

        dpP0.X = -5 : dpP0.Y = CfNeckPt.Y - 3
        gsPieceName = "Cloak Front/Back"
        DrawStyleText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
    End Sub
End Module
