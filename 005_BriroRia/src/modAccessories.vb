' Generates flat pattern pieces for several accessories in the active CAD document, sized from the
' udtAccess measurements and the udtSetting seam value. Each routine picks a layer number and
' colour through gActiveCAD, then builds each piece edge by edge with AddLineBP, AddArcBP and
' similar calls fed from module-level scratch points. It then adds markings, grainlines and a
' label. Labels read the global gsPieceName, so it is assigned before each label is drawn. After
' certain edges are drawn, gActiveCAD.Last fetches the newest entity into glEHandle0 so XData such
' as a copy count, do-not-copy or mirror line can be attached. Seam allowances are added per
' layer, and SeparatePieces moves finished layers apart after their seams are in place.
Option Strict Off
Option Explicit On

Imports CADEngineCameo
Module modAccessories
    ''' <summary>
    ''' dpP0 to dpP2 are scratch points shared by every routine; each drawing call reads them as
    ''' they currently stand, so every coordinate a call needs is reassigned just before it and
    ''' nothing left in them carries meaning from one routine to the next.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' P0 to P5 hold the named corners of the mitt outline; SunHat also uses P0 to keep the inner
    ''' brim arc's midpoint until the centre-front line is drawn.
    ''' </summary>
    Dim P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d
    Dim P3 As modStructures.Point2d, P4 As modStructures.Point2d, P5 As modStructures.Point2d
    ''' <summary>
    ''' Receives midpoints and offset points for the RuffleTie markings.
    ''' </summary>
    Dim P10 As modStructures.Point2d
    ''' <summary>
    ''' Holds the Boolean from gActiveCAD.Last; XData is written to glEHandle0 only when it is True,
    ''' so a failed lookup skips the tag instead of tagging whatever handle was left from before.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' LegLength is used by SunHat, dNeckLength by RuffleTie and dLength by ThumbedMitts;
    ''' Cummerbund and GeneralFacing declare their own local dLength, which hides this field inside
    ''' them.
    ''' </summary>
    Dim dNeckLength As Double, LegLength As Double, dLength As Double
    ''' <summary>
    ''' Intermediate points for the mitt's thumb curves and top; P0a is reused at the end of
    ''' ThumbedMitts as the top arc's middle point.
    ''' </summary>
    Dim P0a As modStructures.Point2d, P1a As modStructures.Point2d, P2a As modStructures.Point2d

    Dim P3a As modStructures.Point2d, P5a As modStructures.Point2d

    ''' <summary>
    ''' Draws three pieces: a half-ring brim on layer 100, a rectangular band on layer 101 and a
    ''' round crown on layer 102, all sized from Circum, Depth and Height.
    ''' </summary>
    Friend Sub SunHat()

        'Body Section

        'BODY FRONT
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        Dim Radius As Double
        ' Radius is chosen so a full circle of it has circumference Circum; e.g. Circum 22 gives
        ' Radius of about 3.501. The crown circle and both brim arcs are built on it.
        Radius = udtAccess.Circum / (2 * 3.14159265358979)
        ' The three points lie on a circle of Radius centred at (Depth, Depth): left end, lowest
        ' point and right end, so the arc is the lower half of the head opening.
        dpP0.X = udtAccess.Depth - Radius
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = udtAccess.Depth - Radius
        dpP2.X = udtAccess.Depth + Radius
        dpP2.Y = udtAccess.Depth
        Call AddArcBP(dpP0, dpP1, dpP2) '80

        ' The arc just added is fetched so it can be tagged with a copy count of 3.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetNumCopiesXData(glEHandle0, 3)
        ' Half the arc length puts the inner arc's midpoint into P0, which stays untouched until
        ' DrawCF uses it below.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
        ' A straight segment of length Depth from the outer edge at x = -Radius to the left end of
        ' the inner arc closes the brim's left side.
        dpP0.X = -Radius
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth - Radius
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1) '81
        Call CircleMarking(dpP1)
        Call FilledCircleMarking(dpP0)

        ' This mirrors the left segment on the right side, running from x = Depth + Radius out to
        ' 2 * Depth + Radius.
        dpP0.X = udtAccess.Depth + Radius
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth + Radius + udtAccess.Depth
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1) '82
        Call CircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)

        ' The outer arc through (-Radius, Depth), (Depth, -Radius) and (2 * Depth + Radius, Depth)
        ' shares the inner arc's centre and has radius Depth + Radius; e.g. Depth 4 and Radius 3.5
        ' give radii 3.5 and 7.5, so the brim is 4 wide all round.
        dpP0.X = -Radius
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = -Radius
        dpP2.X = udtAccess.Depth + Radius + udtAccess.Depth
        dpP2.Y = udtAccess.Depth
        Call AddArcBP(dpP0, dpP1, dpP2) '83
        ' dpP1 still holds the outer arc's lowest point, so the centre-front line runs from the
        ' inner arc's midpoint straight down along x = Depth; reassigning dpP1 before this call
        ' would move the line.
        Call DrawCF(P0, dpP1)
        'sun hat brim text
        dpP0.X = udtAccess.Depth + 4
        dpP0.Y = udtAccess.Depth - Radius / 2
        gsPieceName = "Sun Hat Brim"
        Call DrawStyleText(dpP0, 100)


        'Crown


        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)

        ' A vertical centre line at half the band length; right after drawing it, the newest
        ' entity is tagged do-not-copy.
        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = 0
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        ' The band is a Circum by Height rectangle drawn edge by edge from the origin; its two
        ' short ends get a circle marking and a filled rectangle marking at opposite corners.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1) '85
        Call CircleMarking(dpP1)
        Call FilledRectangleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Circum
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1) '86

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Circum
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '87
        Call CircleMarking(dpP0)
        Call FilledRectangleMarking(dpP1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '88
        'crown text
        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Sun Hat Band"
        Call DrawText(dpP0, 101)

        'Side Section


        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

        ' The crown is a full circle centred at the origin and passing through (0, Radius), so its
        ' perimeter equals Circum and matches the band length.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = Radius
        Call AddCircleBP(dpP0, dpP1) '89
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        Call FilledRectangleMarking(dpP1)

        ' Layer 102 is never passed to AddSeams; instead, its allowance is a second concentric
        ' circle of radius Radius + SeamAll, recoloured with colSeams through the handle just
        ' fetched.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = Radius + udtSetting.SeamAll
            Call AddCircleBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, modLayerConstants.colSeams)
        End If

        dpP0.X = -(Radius / 2) 'dpP1
        dpP0.Y = 2
        gsPieceName = "Sun Hat Crown"
        Call DrawText(dpP0, 102)


        'Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, modLayerConstants.colUCFront, True)

        ' The band layer is moved using an offset of twice Height and the brim using half of
        ' Circum; the crown layer is never moved.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 2
        Call modMarkings.SeparatePieces(101, dpP0)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(100, dpP0)

    End Sub
    ''' <summary>
    ''' Builds one mitt outline on layer 100 from Circum and Length: a rectangle half the hand
    ''' circumference wide, with thumb curves on both sides between one third and three quarters of
    ''' the length, closed by a curved top.
    ''' </summary>
    Friend Sub ThumbedMitts()

        'Hand Section

        'Front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        ' With Circum 8 and Length 12, the corners are P1 (4, 0), P2 (4, 4), P3 (0, 4), P4 (0, 9)
        ' and P5 (4, 9).
        P0.X = 0
        P0.Y = 0
        P1.X = udtAccess.Circum / 2
        P1.Y = 0
        P2.X = P1.X
        P2.Y = udtAccess.Length / 3
        P3.X = 0
        P3.Y = udtAccess.Length / 3
        P4.X = 0
        P4.Y = udtAccess.Length * 0.75
        P5.X = P1.X
        P5.Y = P4.Y
        Call AddLineBP(P0, P1) '90
        ' The DOGS marking is inset 0.5 from each side and raised 1 above the bottom edge.
        dpP0.X = P0.X + 0.5
        dpP0.Y = P0.Y + 1
        dpP1.X = P1.X - 0.5
        dpP1.Y = P1.Y + 1
        Call DrawDOGS(dpP0, dpP1)
        Call AddLineBP(P1, P2) '91
        Call AddLineBP(P0, P3) '92
        ' dLength is the height of the thumb region, 5 * Length / 12, which is 5 for Length 12;
        ' P0a is derived from P4, P3 and a third of it, then pushed 0.5 into the piece in X.
        dLength = LINELENGTH(P4, P3)
        Call Locate(P4, P3, dLength / 3, P0a)
        P0a.X = P0a.X + 0.5
        dpP0.X = P3.X
        dpP0.Y = P3.Y + 0.25
        ' The middle point sits 0.25 above P3 at the same X, which bows the arc that runs from the
        ' side corner to P0a.
        Call AddArcBP(P3, dpP0, P0a) '93

        dpP0.X = P0a.X
        dpP0.Y = P0a.Y + 0.25
        ' P4 is both an input and the output here, so the original corner (0, 0.75 * Length) is
        ' lost after this line; the later steps use the relocated P4, shifted 0.5 inward.
        Call LocatePtArc(P4, dpP0, P0a, -1, P4)
        P4.X = P4.X + 0.5
        Call AddArcBP(P0a, dpP0, P4) '94
        Call Locate(P4, dpP0, 1, P1a)
        Call LinePt(P4, P1a, 1, gdRAngle, P5a)
        Call Locate(P4, P5a, 3, P5a)
        Call AddLineBP(P4, P5a) '95


        'Back
        ' This reuses dLength from the front so both sides use the same distance.
        Call Locate(P5, P2, dLength / 3, P1a)
        ' This side lies at x = Circum / 2, so the 0.5 is subtracted, moving this point inward as
        ' well and mirroring the front's +0.5.
        P1a.X = P1a.X - 0.5
        dpP0.X = P2.X
        dpP0.Y = P2.Y + 0.25
        Call AddArcBP(P2, dpP0, P1a) '97
        dpP0.X = P1a.X
        dpP0.Y = P1a.Y + 0.25
        ' Both back arcs meet at P1a; the second one comes from P5, with its middle point 0.25
        ' above P1a.
        Call AddArcBP(P5, dpP0, P1a) '98
        Call LocatePtArc(P5, dpP0, P1a, -1, P2a)
        Call AddLineBP(P5, P2a) '99

        ' The angle is -gdRAngle, while the front used gdRAngle, so this short edge turns the
        ' opposite way and the two sides stay symmetric.
        Call LinePt(P2a, P5, 1, -gdRAngle, P3a)
        Call AddLineBP(P2a, P3a) '100

        ' P0a is reused here: the midpoint of P3a and P5a, lowered by 0.5, becomes the middle
        ' point of the arc that closes the mitt top between the two side ends.
        Call LocateMid(P3a, P5a, P0a)
        P0a.Y = P0a.Y - 0.5
        Call AddArcBP(P3a, P0a, P5a) '101

        'thumbed mitts text
        dpP0.X = 1
        dpP0.Y = 3
        gsPieceName = "Thumbed Mitts"
        Call DrawStyleText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then
            AddSeams(100, modLayerConstants.colUFront, False)
        End If

    End Sub
    ''' <summary>
    ''' Draws three pieces: a bow on layer 100 whose height follows Width, a fixed 2.75 by 3.5 knot
    ''' on layer 101 and a fixed 21 by 1.5 neck band on layer 104.
    ''' </summary>
    Friend Sub TiedBowTie()

        'BOW TIE

        'Front Piece

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        ' This is the straight centre end, Width + 0.5 tall. Every upper-edge Y below is this
        ' total minus the matching lower-edge Y, so the bow is symmetric about (Width + 0.5) / 2;
        ' with Width 2.5 the total is 3, and lower Y 0.375 becomes upper Y 2.625.
        dpP0.X = 0
        dpP0.Y = udtAccess.Width + 0.5
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '102

        ' The lower edge runs left in four arcs: it rises to 0.625 near x = -2.5, dips back to 0
        ' at x = -4.5 and flares up to 1 at x = -7.5.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -1.5
        dpP2.Y = 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '103

        dpP0.X = -1.5
        dpP0.Y = 0.375
        dpP1.X = -2.5
        dpP1.Y = 0.625
        dpP2.X = -3.5
        dpP2.Y = 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '104
        dpP1.X = -2.5
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        Call SmallCircleMarking(dpP1)

        dpP0.X = -3.5
        dpP0.Y = 0.375
        dpP1.X = -4.5
        dpP1.Y = 0
        dpP2.X = -5.5
        dpP2.Y = 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '105

        dpP0.X = -5.5
        dpP0.Y = 0.375
        dpP1.X = -6.5
        dpP1.Y = 0.875
        dpP2.X = -7.5
        dpP2.Y = 1
        Call AddArcBP(dpP0, dpP1, dpP2) '106

        dpP0.X = -5.5
        dpP0.Y = 0.625
        Call SmallCircleMarking(dpP0)

        dpP0.X = -5.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -6.5
        dpP1.Y = udtAccess.Width + 0.5 - 0.875
        dpP2.X = -7.5
        dpP2.Y = udtAccess.Width + 0.5 - 1
        Call AddArcBP(dpP0, dpP1, dpP2) '107

        dpP0.X = -3.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -4.5
        dpP1.Y = udtAccess.Width + 0.5
        dpP2.X = -5.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '108

        dpP0.X = -1.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -2.5
        dpP1.Y = udtAccess.Width + 0.5 - 0.625
        dpP2.X = -3.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '109

        dpP0.X = 0
        dpP0.Y = udtAccess.Width + 0.5
        dpP1.X = -0.25
        dpP1.Y = udtAccess.Width + 0.5
        dpP2.X = -1.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '110

        'MIRROR
        dpP0.X = -7.5
        dpP0.Y = 1
        dpP1.X = -7.5
        dpP1.Y = udtAccess.Width + 0.5 - 1
        Call MirrorPiece(100, dpP0, dpP1)

        dpP1.X = -7.5
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        Call SmallCircleMarking(dpP1)

        ' dpP1 is both an input to LinePt and its output, so the grainline end is worked out from
        ' the starting pair and then overwrites it; the -45 degree angle is passed through
        ' DEG2RAD.
        dpP0.X = -4
        dpP0.Y = udtAccess.Width - 0.25
        dpP1.X = -4
        dpP1.Y = 0.25
        Call LinePt(dpP0, dpP1, udtAccess.Width - 0.5, DEG2RAD(-45), dpP1)
        Call DrawGrainline(dpP0, dpP1)

        'bow tie text
        dpP0.X = -3
        dpP0.Y = udtAccess.Width - 0.5
        gsPieceName = "Tie Bow Tie"
        Call DrawStyleText(dpP0, 100)

        'MIDDLE SECTION
        'Front Piece

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)

        ' The knot does not depend on any measurement; its two small circle markings sit 0.5 below
        ' the top, one on each side.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 3.5
        Call AddLineBP(dpP0, dpP1) '111

        dpP0.X = 0
        dpP0.Y = 3.5
        dpP1.X = 2.75
        dpP1.Y = 3.5
        Call AddLineBP(dpP0, dpP1) '112

        dpP0.X = 2.75
        dpP0.Y = 3.5
        dpP1.X = 2.75
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '113

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 2.75
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '114

        dpP0.X = 2.75
        dpP0.Y = 3
        Call SmallCircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 3
        Call SmallCircleMarking(dpP0)

        dpP0.X = 1.5
        dpP0.Y = 3
        dpP1.X = 1.5
        dpP1.Y = 0.5
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 3
        gsPieceName = "Tied Bow Tie Knot"
        Call DrawText(dpP0, 101)


        'Back Section

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        ' The band is a fixed rectangle; filled circles at x 8.5 and 12.5 frame the turning-gap
        ' label placed at x 9.5.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1.5
        Call AddLineBP(dpP0, dpP1) '115

        dpP0.X = 0
        dpP0.Y = 1.5
        dpP1.X = 21
        dpP1.Y = 1.5
        Call AddLineBP(dpP0, dpP1) '116

        dpP0.X = 21
        dpP0.Y = 1.5
        dpP1.X = 21
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '117

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 21
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '118

        dpP0.X = 8
        dpP0.Y = 0.75
        dpP1.X = 12
        dpP1.Y = 0.75
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = 8.5
        dpP0.Y = 0.25
        Call FilledCircleMarking(dpP0)

        dpP0.X = 12.5
        dpP0.Y = 0.25
        Call FilledCircleMarking(dpP0)

        dpP0.X = 9.5
        dpP0.Y = 0.25
        gsPieceName = "Leave open for turning"
        Call DrawSingleText(dpP0, 104)

        ' Two rows of five markings run along mid-height 0.75, spaced 1 apart: small circles at x
        ' 16 to 20 and X marks at x 1 to 5.
        dpP1.X = 20
        dpP1.Y = 0.75
        Call SmallCircleMarking(dpP1)

        dpP1.X = 19
        dpP1.Y = 0.75
        Call SmallCircleMarking(dpP1)

        dpP1.X = 18
        dpP1.Y = 0.75
        Call SmallCircleMarking(dpP1)

        dpP1.X = 17
        dpP1.Y = 0.75
        Call SmallCircleMarking(dpP1)

        dpP1.X = 16
        dpP1.Y = 0.75
        Call SmallCircleMarking(dpP1)

        dpP1.X = 1
        dpP1.Y = 0.75
        Call XMarking(dpP1)

        dpP1.X = 2
        dpP1.Y = 0.75
        Call XMarking(dpP1)

        dpP1.X = 3
        dpP1.Y = 0.75
        Call XMarking(dpP1)

        dpP1.X = 4
        dpP1.Y = 0.75
        Call XMarking(dpP1)

        dpP1.X = 5
        dpP1.Y = 0.75
        Call XMarking(dpP1)

        dpP0.X = 6
        dpP0.Y = 1
        gsPieceName = "Tied Bow Tie Neck  Band"
        Call DrawText(dpP0, 104)

        ' Unlike the seam calls in the other routines, these three do not check SeamAll first.
        AddSeams(100, modLayerConstants.colUFront, True)
        AddSeams(101, modLayerConstants.colUCFront, True)
        AddSeams(104, modLayerConstants.colUBack, True)

        ' The knot is moved by (3, 0) and the band by (-15, -5); the bow layer is never moved.
        dpP0.X = 3
        dpP0.Y = 0
        Call SeparatePieces(101, dpP0)

        dpP0.X = -15
        dpP0.Y = -5
        Call SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a one-piece bow on layer 100 with the same curved lower and upper edges as
    ''' TiedBowTie's bow, continued by a straight strap out to x = -20 instead of being mirrored.
    ''' </summary>
    Friend Sub BowTie()

        'Front Piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        dpP0.X = 0
        dpP0.Y = udtAccess.Width + 0.5
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '102
        ' The centre end is tagged with a copy count of 3.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -1.5
        dpP2.Y = 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '103

        dpP0.X = -1.5
        dpP0.Y = 0.375
        dpP1.X = -2.5
        dpP1.Y = 0.625
        dpP2.X = -3.5
        dpP2.Y = 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '104

        dpP0.X = -3.5
        dpP0.Y = 0.375
        dpP1.X = -4.5
        dpP1.Y = 0
        dpP2.X = -5.5
        dpP2.Y = 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '105

        dpP0.X = -5.5
        dpP0.Y = 0.375
        dpP1.X = -6.5
        dpP1.Y = 0.875
        dpP2.X = -7.5
        dpP2.Y = 1
        Call AddArcBP(dpP0, dpP1, dpP2) '106

        ' The strap edges lie at Y 1 and Width + 0.5 - 1, so the strap is Width - 1.5 tall; e.g.
        ' Width 2.5 gives a strap 1 high, closed by the vertical edge at x = -20.
        dpP0.X = -7.5
        dpP0.Y = 1
        dpP1.X = -20
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1) '107

        dpP0.X = -20
        dpP0.Y = 1
        dpP1.X = -20
        dpP1.Y = udtAccess.Width + 0.5 - 1
        Call AddLineBP(dpP0, dpP1) '108

        dpP0.X = -7.5
        dpP0.Y = udtAccess.Width + 0.5 - 1
        dpP1.X = -20
        dpP1.Y = udtAccess.Width + 0.5 - 1
        Call AddLineBP(dpP0, dpP1) '109

        dpP0.X = -5.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -6.5
        dpP1.Y = udtAccess.Width + 0.5 - 0.875
        dpP2.X = -7.5
        dpP2.Y = udtAccess.Width + 0.5 - 1
        Call AddArcBP(dpP0, dpP1, dpP2) '111

        dpP0.X = -3.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -4.5
        dpP1.Y = udtAccess.Width + 0.5
        dpP2.X = -5.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '112

        dpP0.X = -1.5
        dpP0.Y = udtAccess.Width + 0.5 - 0.375
        dpP1.X = -2.5
        dpP1.Y = udtAccess.Width + 0.5 - 0.625
        dpP2.X = -3.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '113

        dpP0.X = 0
        dpP0.Y = udtAccess.Width + 0.5
        dpP1.X = -0.25
        dpP1.Y = udtAccess.Width + 0.5
        dpP2.X = -1.5
        dpP2.Y = udtAccess.Width + 0.5 - 0.375
        Call AddArcBP(dpP0, dpP1, dpP2) '114

        dpP0.X = -4
        dpP0.Y = udtAccess.Width - 0.25
        dpP1.X = -4
        dpP1.Y = 0.25
        Call LinePt(dpP0, dpP1, udtAccess.Width - 0.5, DEG2RAD(-45), dpP1)
        Call DrawGrainline(dpP0, dpP1)

        ' Filled circles at x -8.5 and -12.5 sit on the lower strap edge, with the turning label
        ' between them at x -11.5, written by AddTextBP straight from gsPieceName.
        dpP0.X = -8.5 'P12
        dpP0.Y = 1.25
        Call FilledCircleMarking(dpP0)

        dpP0.X = -12.5 'P14
        dpP0.Y = 1.25
        Call FilledCircleMarking(dpP0)

        dpP0.X = -11.5
        dpP0.Y = 1.25

        gsPieceName = "Leave open for turning"
        Call AddTextBP(dpP0, gsPieceName)
        ' Five small circles along mid-height, from x = -19 to -15.
        dpP1.X = -19
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        Call SmallCircleMarking(dpP1)
        dpP1.X = -18
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        Call SmallCircleMarking(dpP1)
        dpP1.X = -17
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        Call SmallCircleMarking(dpP1)
        dpP1.X = -16
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        Call SmallCircleMarking(dpP1)
        dpP1.X = -15
        dpP1.Y = (udtAccess.Width + 0.5) / 2
        Call SmallCircleMarking(dpP1)
        ' These seams are added without checking SeamAll, and the style label is drawn only after
        ' them.
        Call AddSeams(100, modLayerConstants.colUFront, True)

        'BOW TIE TEXT
        dpP0.X = -3
        dpP0.Y = udtAccess.Width - 0.5
        gsPieceName = "Bow Tie"
        Call DrawStyleText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Draws five pieces: the pleated panel (100), side panel (101), facing (102), tab (105) and
    ''' belt (104). Width sets both the pleat count and the side-panel height, while Length is split
    ''' 55/45 between belt and facing, and only half of each is drawn.
    ''' </summary>
    Friend Sub Cummerbund()


        Dim dNumPleats As Integer, dLength As Double

        ' CInt rounds to the nearest whole number, with ties going to the even one, so Width 4.4
        ' gives 4 pleats, 3.5 gives 4 and 2.5 gives 2. dLength works out to 3 * n + 2, so 4 pleats
        ' give 14.
        dNumPleats = CInt(udtAccess.Width)
        dLength = 3 + 1 * (dNumPleats - 1) + 2 * dNumPleats
        Dim dBeltLength As Double, dFacingLength As Double
        ' e.g. Length 30 gives dBeltLength 16.5 and dFacingLength 13.5, so the panel is drawn 8.25
        ' wide.
        dBeltLength = udtAccess.Length * 0.55
        dFacingLength = udtAccess.Length * 0.45

        Dim dOffset As Double
        Dim idx As Integer
        'Pleated Panel

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        ' The centre-front line overshoots the top and bottom by SeamAll so that it spans the seam
        ' allowance; it is then tagged as a mirror line.
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = dLength + udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1) '127
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

        dpP0.X = 0 'P4
        dpP0.Y = dLength
        dpP1.X = dBeltLength / 2 'P11
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1) '128a
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The top edge is tagged with a copy count of 1.
        If bReturnVal = True Then Call SetNumCopiesXData(glEHandle0, 1)

        dpP0.X = dBeltLength / 2 'P11
        dpP0.Y = dLength
        dpP1.X = dBeltLength / 2 'P0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '128b

        dpP0.X = 0 'P1
        dpP0.Y = 0
        dpP1.X = dBeltLength / 2 'P0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '126

        ' Fold lines run across the full panel at Y = 1.5 + 3 * idx, e.g. 1.5, 4.5, 7.5 and 10.5
        ' for 4 pleats. Each gets a small circle 0.5 inside the right edge and a Foldline label
        ' 0.125 above it. When n is 0, neither loop runs and the panel is 2 tall.
        dOffset = 0  'Create Lines, End Points and Foldline Text
        For idx = 0 To dNumPleats - 1
            dpP0.X = 0 'P5
            dpP0.Y = 1.5 + dOffset
            dpP1.X = dBeltLength / 2
            dpP1.Y = dpP0.Y
            Call AddLineBP(dpP0, dpP1)

            dpP2.X = dBeltLength / 2 - 0.5
            dpP2.Y = dpP0.Y
            Call SmallCircleMarking(dpP2)

            dpP0.X = dBeltLength / 3
            dpP0.Y = dpP1.Y + 0.125
            gsPieceName = "Foldline"

            Call DrawSingleText(dpP0, 100)
            dOffset = dOffset + 3
        Next

        ' Ticks 0.5 long are placed at the right edge at Y = 3.5 + 3 * idx, each 2 above its fold
        ' line; the last one, at 3 * n + 0.5, stays below the top edge at 3 * n + 2.
        dOffset = 0
        For idx = 0 To dNumPleats - 1
            dpP0.X = dBeltLength / 2 'P2
            dpP0.Y = 3.5 + dOffset
            dpP1.X = dBeltLength / 2 - 0.5 'P5
            dpP1.Y = dpP0.Y
            Call AddLineBP(dpP0, dpP1)

            dpP2.X = dBeltLength / 2 - 0.5
            dpP2.Y = dpP0.Y
            Call SmallCircleMarking(dpP2)

            dOffset = dOffset + 3

        Next

        dpP0.X = dBeltLength / 4
        dpP0.Y = dLength - 0.5
        dpP1.X = dBeltLength / 4
        dpP1.Y = 0.5

        Call DrawGrainline(dpP0, dpP1)

        dpP1.X = dBeltLength / 2
        dpP1.Y = 0.5
        Call FilledRectangleMarking(dpP1)

        dpP0.X = 2 'dpP1
        dpP0.Y = dLength / 2
        gsPieceName = "Cummerbund Pleated Section"

        Call DrawStyleText(dpP0, 100)

        dpP0.X = 0.25
        dpP0.Y = dLength / 2
        Call DrawFoldlineText(dpP0)

        dpP0.X = 0.25
        dpP0.Y = dLength / 3
        Call DrawCFText(dpP0)

        If udtSetting.SeamAll > 0 Then
            AddSeams(100, modLayerConstants.colUFront, False)
        End If

        'Side Panels

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)

        ' The side panel has a straight edge of height Width at x = 0 and tapers through two arcs
        ' to a 1.5-tall end at x = dFacingLength / 2, centred on Width / 2; Width 4 with facing
        ' 13.5 puts that end at x 6.75, from Y 1.25 to 2.75.
        dpP0.X = dFacingLength / 2 'P27
        dpP0.Y = udtAccess.Width / 2 + 3 / 4
        dpP1.X = dFacingLength / 2 'P28
        dpP1.Y = udtAccess.Width / 2 - 3 / 4
        Call AddLineBP(dpP0, dpP1) '129

        ' The X marking sits on the tapered end, 0.5 above its lower corner.
        dpP0.X = dFacingLength / 2
        dpP0.Y = udtAccess.Width / 2 - (3 / 4) + 0.5
        Call XMarking(dpP0) '129

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Width
        Call AddLineBP(dpP0, dpP1) '130

        dpP1.X = 0
        dpP1.Y = 0.5
        Call FilledRectangleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.25
        dpP1.Y = 0
        dpP2.X = dFacingLength / 2
        dpP2.Y = udtAccess.Width / 2 - 3 / 4
        Call AddArcBP(dpP0, dpP1, dpP2) '131

        dpP0.X = 0
        dpP0.Y = udtAccess.Width
        dpP1.X = 0.25
        dpP1.Y = udtAccess.Width
        dpP2.X = dFacingLength / 2
        dpP2.Y = udtAccess.Width / 2 + 3 / 4
        Call AddArcBP(dpP0, dpP1, dpP2) '132

        dpP0.X = 1
        dpP0.Y = udtAccess.Width - 0.5
        dpP1.X = 1
        dpP1.Y = 0.5
        Call DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(101, modLayerConstants.colUCFront, False)
        End If

        dpP0.X = 2
        dpP0.Y = udtAccess.Width / 2
        gsPieceName = "Side Panel"

        Call DrawText(dpP0, 101)

        dpP0.X = dFacingLength / 2 + 5
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(101, dpP0)

        'Facing


        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

        ' The facing reuses the side panel's tapered end and arcs but has no edge at x = 0; its
        ' top and bottom instead continue left to a mirror-tagged centre line at -dBeltLength / 2,
        ' so one outline covers the belt half and the side panel.
        dpP0.X = dFacingLength / 2 'P1
        dpP0.Y = udtAccess.Width / 2 + 3 / 4
        dpP1.X = dFacingLength / 2 'P2
        dpP1.Y = udtAccess.Width / 2 - 3 / 4
        Call AddLineBP(dpP0, dpP1) '134

        dpP0.X = -(dBeltLength / 2)
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -(dBeltLength / 2)
        ' The centre line overshoots both edges by SeamAll, like the panel's.
        dpP1.Y = (udtAccess.Width + udtSetting.SeamAll)
        Call DrawCF(dpP0, dpP1) '133
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

        dpP0.X = -(dBeltLength / 2) 'P4
        dpP0.Y = udtAccess.Width
        dpP1.X = 0 'P3
        dpP1.Y = udtAccess.Width
        Call AddLineBP(dpP0, dpP1) '135

        dpP0.X = -(dBeltLength / 2) 'P4
        dpP0.Y = 0
        dpP1.X = 0 'P1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '136

        dpP0.X = 0 'P1
        dpP0.Y = 0
        dpP1.X = 0.25 'P5
        dpP1.Y = 0
        dpP2.X = dFacingLength / 2 'P2
        dpP2.Y = udtAccess.Width / 2 - 3 / 4
        Call AddArcBP(dpP0, dpP1, dpP2) '137

        dpP0.X = 0 'P3
        dpP0.Y = udtAccess.Width
        dpP1.X = 0.25 'P6
        dpP1.Y = udtAccess.Width
        dpP2.X = dFacingLength / 2 'P1
        dpP2.Y = udtAccess.Width / 2 + 3 / 4
        Call AddArcBP(dpP0, dpP1, dpP2) '138

        dpP0.X = -(dBeltLength / 2 - 1)
        dpP0.Y = udtAccess.Width - 0.5
        dpP1.X = -(dBeltLength / 2 - 1)
        dpP1.Y = 0.5
        Call DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(102, modLayerConstants.colUSFront, False)
        End If

        dpP0.X = -(dBeltLength / 2 - 3)
        dpP0.Y = udtAccess.Width / 2
        gsPieceName = "Cummerbund Facing"

        Call DrawText(dpP0, 102)

        dpP0.X = -(dBeltLength / 2 - 1 / 4)
        dpP0.Y = udtAccess.Width / 2
        Call DrawFoldlineText(dpP0)

        dpP0.X = -(dBeltLength / 2 - 1 / 4)
        dpP0.Y = 1 / 2
        Call DrawCFText(dpP0)

        dpP0.X = dFacingLength / 2 + 2
        dpP0.Y = -8
        Call modMarkings.SeparatePieces(102, dpP0)

        'Tab
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

        ' The tab is a fixed 4 by 3 rectangle; its left edge is tagged do-not-copy, and X marks
        ' sit 0.5 in from each corner along both short edges.
        dpP0.X = 0 'P1
        dpP0.Y = 0
        dpP1.X = 0 'P2
        dpP1.Y = 3
        Call AddLineBP(dpP0, dpP1) '139
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 'P2
        dpP0.Y = 3
        dpP1.X = 4
        dpP1.Y = 3
        Call AddLineBP(dpP0, dpP1) '140

        dpP0.X = 4
        dpP0.Y = 3
        dpP1.X = 4
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '141

        dpP0.X = 0 'P3
        dpP0.Y = 0
        dpP1.X = 4
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '142

        dpP0.X = 0.5
        dpP0.Y = 3 / 2
        dpP1.X = 4 - 0.5
        dpP1.Y = 3 / 2
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = 4
        dpP0.Y = 5 / 2
        Call XMarking(dpP0) '141

        dpP0.X = 4
        dpP0.Y = 1 / 2
        Call XMarking(dpP0) '142

        dpP0.X = 0
        dpP0.Y = 5 / 2
        Call XMarking(dpP0) '139

        dpP0.X = 0
        dpP0.Y = 1 / 2
        Call XMarking(dpP0) '145

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, modLayerConstants.colUSBack, False)
        End If


        dpP0.X = 1.5
        dpP0.Y = 3 / 2
        gsPieceName = "Cummerbund Tab"

        Call DrawText(dpP0, 105)

        dpP0.X = dFacingLength / 2 + 5
        dpP0.Y = 15
        Call SeparatePieces(105, dpP0)

        'Belt
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        ' The belt follows the tab's layout but is 10 long.
        dpP0.X = 0 'P1
        dpP0.Y = 0
        dpP1.X = 0 'P2
        dpP1.Y = 3
        Call AddLineBP(dpP0, dpP1) '146
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 'P2
        dpP0.Y = 3
        dpP1.X = 10 'P3
        dpP1.Y = 3
        Call AddLineBP(dpP0, dpP1) '147

        dpP0.X = 10
        dpP0.Y = 3
        dpP1.X = 10
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '148

        dpP0.X = 0 'P4
        dpP0.Y = 0
        dpP1.X = 10 'P3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '149



        dpP0.X = 2
        dpP0.Y = 3 / 2
        dpP1.X = 8
        dpP1.Y = 3 / 2
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = 10
        dpP0.Y = 5 / 2
        Call XMarking(dpP0) '148

        dpP0.X = 10
        dpP0.Y = 1 / 2
        Call XMarking(dpP0) '149

        dpP0.X = 0
        dpP0.Y = 5 / 2
        Call XMarking(dpP0) '146

        dpP0.X = 0
        dpP0.Y = 1 / 2
        Call XMarking(dpP0) '151

        dpP0.X = 3 / 2
        dpP0.Y = 3 / 2
        gsPieceName = "Cummerbund Belt"

        Call DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, modLayerConstants.colUBack, False)
        End If

        ' Tab, belt, facing and side panel are all moved using offsets based on half of
        ' dFacingLength; the pleated panel stays where it was drawn.
        dpP0.X = dFacingLength / 2 + 5
        dpP0.Y = 8
        Call SeparatePieces(104, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a ruffle on layer 100, 3 * dNeckLength long and 2 * Width high, and tie ends on layer
    ''' 101, dNeckLength + 15 long and 2 high; each has a mirror-tagged left edge.
    ''' </summary>
    Friend Sub RuffleTie()


        ' e.g. Circum 16 gives dNeckLength 8, so the ruffle is 24 long and the tie ends are 23
        ' long.
        dNeckLength = udtAccess.Circum / 2


        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        ' Neck Section
        dpP0.X = dNeckLength * 3
        dpP0.Y = 0
        dpP1.X = dNeckLength * 3
        dpP1.Y = udtAccess.Width * 2
        ' The right end is marked with a circle at each corner.
        Call AddLineBP(dpP0, dpP1) '10
        Call CircleMarking(dpP0)
        Call CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtAccess.Width * 2 + udtSetting.SeamAll
        ' The left edge is drawn with DrawCB, overshooting by SeamAll, and then tagged as a mirror
        ' line.
        Call DrawCB(dpP0, dpP1) '11
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)


        dpP0.X = 0
        dpP0.Y = udtAccess.Width * 2
        dpP1.X = dNeckLength * 3
        dpP1.Y = udtAccess.Width * 2
        Call AddLineBP(dpP0, dpP1) '13
        ' P10 receives the edge midpoint, which gets a rectangle marking; the bottom edge repeats
        ' this.
        Call LocateMid(dpP0, dpP1, P10)
        Call RectangleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dNeckLength * 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '14
        Call LocateMid(dpP0, dpP1, P10)
        Call RectangleMarking(P10)

        dpP0.X = dNeckLength
        dpP0.Y = udtAccess.Width
        gsPieceName = "Ruffle Tie - Ruffle"
        Call DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)

        dpP0.X = dNeckLength + 15
        dpP0.Y = 0
        dpP1.X = dNeckLength + 15
        dpP1.Y = 4 / 2
        Call AddLineBP(dpP0, dpP1) '24

        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 4 / 2 + udtSetting.SeamAll
        Call DrawCB(dpP0, dpP1) '25
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 4 / 2
        dpP1.X = dNeckLength + 15
        dpP1.Y = 4 / 2
        Call AddLineBP(dpP0, dpP1) '26

        ' Measured from x = 0 along the edge, a circle marks dNeckLength and a rectangle marks
        ' half of it; with dNeckLength 8 they fall at x 8 and x 4. The bottom edge repeats the
        ' same markings.
        Call Locate(dpP0, dpP1, dNeckLength, P10)
        Call CircleMarking(P10)

        Call Locate(dpP0, dpP1, dNeckLength / 2, P10)
        Call RectangleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dNeckLength + 15
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '27

        Call Locate(dpP0, dpP1, dNeckLength, P10)
        Call CircleMarking(P10)

        Call Locate(dpP0, dpP1, dNeckLength / 2, P10)
        Call RectangleMarking(P10)

        dpP0.X = (dNeckLength + 15) / 2
        dpP0.Y = 1
        gsPieceName = "Ruffle Tie - Tie Ends"
        Call DrawText(dpP0, 101)


        If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, modLayerConstants.colUCFront, True)

        ' The tie ends move down by Width + 3; the ruffle layer is never moved.
        dpP0.X = 0
        dpP0.Y = -(udtAccess.Width + 3)
        Call SeparatePieces(101, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a plain rectangle, gdFacingWidth wide and gdFacingLength tall, on layer 129, labelled
    ''' with whatever gsPieceName holds on entry, because this routine never assigns it. When
    ''' CopyPattern is False, the left edge is tagged do-not-copy, and seams are added only when
    ''' bAddSeams is True and SeamAll is positive.
    ''' </summary>
    Friend Sub GeneralFacing(ByVal bAddSeams As Boolean, ByVal CopyPattern As Boolean)


        Dim dLength As Double, dWidth As Double

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)

        dLength = gdFacingLength
        dWidth = gdFacingWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1) '1000
        If CopyPattern = False Then
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0
        dpP0.Y = dLength
        dpP1.X = dWidth
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1) '1001

        dpP0.X = dWidth
        dpP0.Y = dLength
        dpP1.X = dWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '1002

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) '1003

        dpP0.X = 0.5
        dpP0.Y = 0.5
        Call AddTextBP(dpP0, gsPieceName)

        If udtSetting.SeamAll > 0 And bAddSeams = True Then
            AddSeams(129, modLayerConstants.colFacingFront, False)
        End If

    End Sub

End Module
