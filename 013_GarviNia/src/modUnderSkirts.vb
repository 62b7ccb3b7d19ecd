' Drafts undergarment pattern pieces (a waistband, a hoop skirt, a crinoline, a gored petticoat
' front and back, and a dirndl petticoat). Each piece is built from udtSetting, udtMeas and body
' widths, then drawn as lines, arcs and markings into gActiveCAD on numbered layers. Each routine
' picks a layer and colour, then draws an outline and cross markings. It stores derived lengths in
' globals such as gdFWaistLength, gdBWaistLength, udtLength, gdFHemline and gdRuffleLength. When
' SeamAll is positive it adds seams, and it then labels the piece and moves it with
' SeparatePieces. The module's Point2d and Double fields are shared scratch storage, so a value
' one routine leaves behind is still visible to the next. Call order matters: PetticoatWaistband
' sizes itself from waist lengths another routine last stored, and GoredPetticoatSkirtBack totals
' gdRuffleLength using the gdFHemline that GoredPetticoatSkirtFront sets.
Option Explicit On

Module modUnderSkirts
    ''' <summary>
    ''' Passed with colLayerColor to every GetLayer call in HoopSkirt and DirndlPetticoat, and holds
    ''' -1 until the first of those calls.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As Color
    Private bReturnVal As Boolean
    ''' <summary>
    ''' The points, widths and angles below are scratch values shared by every routine. Each routine
    ''' overwrites the ones it uses, and helpers such as Locate, LinePt and GetSkirtDimensions are
    ''' handed them as result arguments, so none should be relied on between routines.
    ''' </summary>
    Private SideFrontHem, SideBackHem, FCenterHem, BCenterHem As Point2d
    Private CfHem As Point2d
    Private CbHem As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private FCwd, BCwd As Double
    Private FHip, BHip As Double
    Private FWaist, BWaist As Double
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private dAngle As Double
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private BDart, FDart As Double
    Private FSideWaist As Point2d
    Private LDart1 As Point2d
    Private DartPt1 As Point2d
    Private RDart1 As Point2d
    Private LegLength As Double
    Private LegLength1 As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private P5 As Point2d
    Private P0a As Point2d
    Private P1a As Point2d
    Private P2a As Point2d
    Private P3a As Point2d
    Private P4a As Point2d

    ''' <summary>
    ''' Draws the band as a rectangle on layer 135, running from x = 0 left to x =
    ''' -2·(gdFWaistLength + gdBWaistLength), with height WaistbandWidth. It must run after a
    ''' routine has stored those two lengths. With DirndlPetticoat's quarter values of (WaistCir +
    ''' WaistEase) / 4 each, the band comes out WaistCir + WaistEase long: for example, 7.5 and 7.5
    ''' give 30.
    ''' </summary>
    Friend Sub PetticoatWaistband()
        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = udtSetting.WaistbandWidth
        dpP1.X = 0 : dpP1.Y = udtSetting.WaistbandWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.WaistbandWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = udtSetting.WaistbandWidth
        AddLineBP(dpP0, dpP1)

        ' Seams are added only for a positive allowance; a zero or negative value leaves the raw
        ' outline.
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        dpP0.X = -6 : dpP0.Y = udtSetting.WaistbandWidth
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        ' SeparatePieces moves layer 135 by an offset of six band widths below the origin.
        dpP0.X = 0 : dpP0.Y = -(udtSetting.WaistbandWidth * 6)
        SeparatePieces(135, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts three pieces from a fixed base width of 60: a front with CF at x = 0, a back with CB
    ''' at x = -gdBodyWidth, and a side panel centred on x = 0. dWidth / 4 - 4 = 11 sets each waist
    ''' span and dWidth / 4 = 15 each hem span, so the side panel is 22 wide at the waist and 30 at
    ''' the hem. Hoop markings are drawn at three levels. Their widths across all three pieces are
    ''' summed into udtLength.Length1 to Length3, and the hem total goes into Length4.
    ''' </summary>
    Friend Sub HoopSkirt()
        Dim dWidth As Double = 60

        CfWaistPt.X = 0 : CfWaistPt.Y = 0
        FSideWaist.X = -((dWidth / 4) - 4) : FSideWaist.Y = 0
        FSideHem.X = -((dWidth / 4)) : FSideHem.Y = -udtSetting.FinLength
        CfHem.X = 0 : CfHem.Y = -udtSetting.FinLength
        CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = 0
        BSideWaist.X = -(gdBodyWidth - ((dWidth / 4) - 4)) : BSideWaist.Y = 0
        CbHem.X = CbWaistPt.X : CbHem.Y = -udtSetting.FinLength
        BSideHem.X = -(gdBodyWidth - (dWidth / 4)) : BSideHem.Y = -udtSetting.FinLength

        Dim dpF1c As Point2d : dpF1c.X = ((dWidth / 4) - 4) : dpF1c.Y = 0
        Dim dpF2c As Point2d : dpF2c.X = -((dWidth / 4) - 4) : dpF2c.Y = 0
        Dim dpF1h As Point2d : dpF1h.X = ((dWidth / 4)) : dpF1h.Y = -udtSetting.FinLength
        Dim dpF2h As Point2d : dpF2h.X = -((dWidth / 4)) : dpF2h.Y = -udtSetting.FinLength

        GetLayer(iLayerNum, colLayerColor, 1)

        DrawCF(CfWaistPt, CfHem)
        ' The CF line just drawn gets mirror-line XData only when Last returns True with its
        ' handle in glEHandle0.
        bReturnVal = gActiveCAD.Last(glEHandle0)

        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

        ' With a seam allowance, CF is extended by SeamAll beyond both the waist point and the hem
        ' point.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
            DrawCF(CfWaistPt, dpP0)
            dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP0)
        End If

        AddLineBP(CfWaistPt, FSideWaist)
        ' The front waist starts as the 11-unit front span; half of the side panel's waist is
        ' added once that panel is drawn.
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        AddLineBP(FSideWaist, FSideHem)

        AddLineBP(CfHem, FSideHem)
        ' Length4 collects the hem widths of the front, side and back in turn.
        udtLength.Length4 = LINELENGTH(CfHem, FSideHem)

        ' The first hoop level is 14 from the waist, and the remaining length is split into thirds
        ' for the next two. For example, FinLength 38 gives LegLength 8, so Locate receives
        ' distances 14, 22 and 30 from FSideWaist toward FSideHem.
        LegLength = (udtSetting.FinLength - 14) / 3

        Locate(FSideWaist, FSideHem, 14, P0)
        ' Each front marking runs horizontally from the CF line at x = 0 to the side seam point,
        ' and its length is the front's share of that level.
        dpP0.X = 0 : dpP0.Y = P0.Y
        DrawMarkings(dpP0, P0)
        udtLength.Length1 = LINELENGTH(dpP0, P0)

        Locate(FSideWaist, FSideHem, 14 + LegLength, P0)
        dpP0.X = 0 : dpP0.Y = P0.Y
        DrawMarkings(dpP0, P0)
        udtLength.Length2 = LINELENGTH(dpP0, P0)

        Locate(FSideWaist, FSideHem, 14 + (LegLength * 2), P0)
        dpP0.X = 0 : dpP0.Y = P0.Y
        DrawMarkings(dpP0, P0)
        udtLength.Length3 = LINELENGTH(dpP0, P0)

        ' Side panel corners: the waist runs from (11, 0) to (-11, 0) and the hem from (15,
        ' -FinLength) to (-15, -FinLength).
        GetLayer(iLayerNum, colLayerColor, 7)
        AddLineBP(dpF1c, dpF2c)
        LegLength1 = LINELENGTH(dpF1c, dpF2c)
        ' Half of the 22-unit side waist is credited to the front here and the other half to the
        ' back below, so each waist length ends at 11 + 11 = 22.
        gdFWaistLength = gdFWaistLength + LegLength1 / 2

        AddLineBP(dpF1c, dpF1h)
        AddLineBP(dpF2c, dpF2h)
        AddLineBP(dpF1h, dpF2h)
        udtLength.Length4 = udtLength.Length4 + LINELENGTH(dpF1h, dpF2h)

        ' The side panel markings use the same three distances, taken down both slanted edges, and
        ' each adds the panel's width at that level.
        Locate(dpF1c, dpF1h, 14, P0)
        Locate(dpF2c, dpF2h, 14, P1)
        DrawMarkings(P0, P1)
        udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, P1)

        Locate(dpF1c, dpF1h, 14 + LegLength, P0)
        Locate(dpF2c, dpF2h, 14 + LegLength, P1)
        DrawMarkings(P0, P1)
        udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, P1)

        Locate(dpF1c, dpF1h, 14 + (LegLength * 2), P0)
        Locate(dpF2c, dpF2h, 14 + (LegLength * 2), P1)
        DrawMarkings(P0, P1)
        udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, P1)

        GetLayer(iLayerNum, colLayerColor, 2)
        AddLineBP(CbWaistPt, CbHem)
        dpP0.X = CbWaistPt.X : dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
        RectangleMarking(dpP0)

        AddLineBP(CbWaistPt, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        gdBWaistLength = gdBWaistLength + LegLength1 / 2

        AddLineBP(BSideWaist, BSideHem)

        AddLineBP(CbHem, BSideHem)
        udtLength.Length4 = udtLength.Length4 + LINELENGTH(CbHem, BSideHem)

        Locate(BSideWaist, BSideHem, 14, P0)
        ' Back markings run from the CB line at x = -gdBodyWidth across to the back side seam.
        dpP0.X = -gdBodyWidth : dpP0.Y = P0.Y
        DrawMarkings(dpP0, P0)
        udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, dpP0)

        Locate(BSideWaist, BSideHem, 14 + LegLength, P0)
        dpP0.X = -gdBodyWidth : dpP0.Y = P0.Y
        DrawMarkings(dpP0, P0)
        udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, dpP0)

        Locate(BSideWaist, BSideHem, 14 + (LegLength * 2), P0)
        dpP0.X = -gdBodyWidth : dpP0.Y = P0.Y
        DrawMarkings(dpP0, P0)
        udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, dpP0)
        ' The front and side labels share (-5, -5) because the side panel still overlaps the front
        ' at this point; it is moved further below.
        dpP0.X = -5 : dpP0.Y = -5
        gsPieceName = "Hoop Skirt Front"
        DrawStyleText(dpP0, 108)

        dpP0.X = -(gdBodyWidth - 5) : dpP0.Y = -5
        gsPieceName = "Hoop Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = -5 : dpP0.Y = -5
        gsPieceName = "Hoop Skirt Side"
        DrawText(dpP0, 109)

        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, False)

        ' GetSeparatePiecesFrontOffset supplies the side panel's displacement. The back reuses
        ' that X shifted 15 further left, with Y forced to 0.
        GetSeparatePiecesFrontOffset(dpP0)
        SeparatePieces(109, dpP0)

        dpP0.X = dpP0.X - 15 : dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts four crinoline pieces: a front on layer 100, a front side panel on 102, a back side
    ''' panel with flared edges on 105, and a narrow back on 104. The front and back waist lengths
    ''' are taken directly from GetWaist. Each piece is marked at HipDepth, and the length below the
    ''' hip is split into quarters for three more marking levels. The widths across all pieces at
    ''' each level are summed into udtLength.Length1 to Length4.
    ''' </summary>
    Friend Sub Crinoline()
        GetWaist(FWaist, BWaist) : GetHip(FHip, BHip)
        gdFWaistLength = FWaist : gdBWaistLength = BWaist

        CfWaistPt.X = 0 : CfWaistPt.Y = 0
        FSideWaist.X = -FWaist : FSideWaist.Y = 0
        FSideHip.X = -FHip : FSideHip.Y = -udtSetting.HipDepth
        FSideHem.X = -FWaist : FSideHem.Y = -udtSetting.FinLength
        CfHem.X = 0 : CfHem.Y = -udtSetting.FinLength

        ' Locate is given FinLength along FSideWaist→FSideHip, so the side seam carries the
        ' waist-to-hip slope on down to the hem.
        Locate(FSideWaist, FSideHip, udtSetting.FinLength, FSideHem)

        CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = 0
        ' The CB hem starts GodetWidth further left, and Locate then sets the slanted CB line to
        ' FinLength.
        CbHem.X = CbWaistPt.X - udtSetting.GodetWidth : CbHem.Y = -udtSetting.FinLength

        ' The back is only 3 units wide at the waist, and its side edge is vertical.
        BSideWaist.X = -(gdBodyWidth - 3) : BSideWaist.Y = 0
        BSideHem.X = BSideWaist.X : BSideHem.Y = -udtSetting.FinLength

        Locate(CbWaistPt, CbHem, udtSetting.FinLength, CbHem)

        ' Front side panel corners: the ...h points form the top edge at y = 0 and the ...c points
        ' the hem at -FinLength, BHip apart.
        Dim dpF1h As Point2d : dpF1h.X = 0 : dpF1h.Y = 0
        Dim dpF2h As Point2d : dpF2h.X = -BHip : dpF2h.Y = 0
        Dim dpF1c As Point2d : dpF1c.X = 0 : dpF1c.Y = -udtSetting.FinLength
        Dim dpF2c As Point2d : dpF2c.X = -BHip : dpF2c.Y = -udtSetting.FinLength

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        DrawCF(CfWaistPt, CfHem)
        bReturnVal = gActiveCAD.Last(glEHandle0)

        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
            DrawCF(CfWaistPt, dpP0)
            dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP0)
        End If

        ' FSideHip is placed again, HipDepth along the extended side seam, so the hip marking and
        ' notch land on the drawn line.
        Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)

        dpP0.X = 0 : dpP0.Y = FSideHip.Y
        DrawMarkings(dpP0, FSideHip)
        udtLength.Length1 = LINELENGTH(dpP0, FSideHip)

        RectangleMarking(FSideHip)

        AddLineBP(CfWaistPt, FSideWaist)
        ' A 1-unit tab is built beside the side seam between waist and hip. P0 and P1 start 1 unit
        ' in from each end, are passed to LinePt with length 1 and opposite signs of gdRAngle, and
        ' then the tab's three edges are drawn.
        Locate(FSideWaist, FSideHip, 1, P0) : Locate(FSideHip, FSideWaist, 1, P1)
        LinePt(FSideWaist, P0, 1, -gdRAngle, P0)
        LinePt(FSideHip, P1, 1, gdRAngle, P1)
        AddLineBP(FSideWaist, P0) : AddLineBP(FSideHip, P1)
        AddLineBP(P0, P1)

        AddLineBP(FSideHip, FSideHem)

        dpP0.X = CfHem.X - 0.25 : dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, FSideHem)
        ' Below the hip the length is split into quarters. For example, FinLength 40 and HipDepth
        ' 8 give LegLength 8, so markings fall at 16, 24 and 32 from the waist.
        LegLength = (udtSetting.FinLength - udtSetting.HipDepth) / 4

        Locate(FSideWaist, FSideHem, udtSetting.HipDepth + LegLength, P0)
        dpP0.X = 0 : dpP0.Y = P0.Y
        DrawMarkings(dpP0, P0)
        udtLength.Length2 = LINELENGTH(dpP0, P0)

        Locate(FSideWaist, FSideHem, udtSetting.HipDepth + (LegLength * 2), P0)
        dpP0.X = 0 : dpP0.Y = P0.Y
        DrawMarkings(dpP0, P0)
        udtLength.Length3 = LINELENGTH(dpP0, P0)

        Locate(FSideWaist, FSideHem, udtSetting.HipDepth + (LegLength * 3), P0)
        dpP0.X = 0 : dpP0.Y = P0.Y
        DrawMarkings(dpP0, P0)
        udtLength.Length4 = LINELENGTH(dpP0, P0)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The right edge of this panel steps 1 unit out from the waist down to HipDepth and then
        ' back in, the same width as the tab on the front side seam.
        AddLineBP(dpF1h, dpF2h)
        CircleMarking(dpF1h)
        dpP0.X = 1 : dpP0.Y = dpF1h.Y

        dpP1.X = 1 : dpP1.Y = -udtSetting.HipDepth

        dpP2.X = dpF1c.X : dpP2.Y = -udtSetting.HipDepth

        AddLineBP(dpF1h, dpP0)
        AddLineBP(dpP0, dpP1)
        AddLineBP(dpP1, dpP2)
        AddLineBP(dpP2, dpF1c)

        AddLineBP(dpF2h, dpF2c)
        AddLineBP(dpF1c, dpF2c)

        ' The hip-level marking spans the full BHip width and is added to the front's Length1.
        P0.X = dpF1h.X : P0.Y = dpF1h.Y - udtSetting.HipDepth
        P1.X = dpF2h.X : P1.Y = P0.Y
        DrawMarkings(P0, P1)
        udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, P1)
        RectangleMarking(P0)

        Locate(dpF1h, dpF1c, udtSetting.HipDepth + LegLength, P0)
        Locate(dpF2h, dpF2c, udtSetting.HipDepth + LegLength, P1)
        DrawMarkings(P0, P1)
        udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, P1)

        Locate(dpF1h, dpF1c, udtSetting.HipDepth + (LegLength * 2), P0)
        Locate(dpF2h, dpF2c, udtSetting.HipDepth + (LegLength * 2), P1)
        DrawMarkings(P0, P1)
        udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, P1)

        Locate(dpF1h, dpF1c, udtSetting.HipDepth + (LegLength * 3), P0)
        Locate(dpF2h, dpF2c, udtSetting.HipDepth + (LegLength * 3), P1)
        DrawMarkings(P0, P1)
        udtLength.Length4 = udtLength.Length4 + LINELENGTH(P0, P1)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The back side panel uses dpF2h as its top right corner, and its top runs GodetWidth / 2
        ' to the left. Each long edge slopes outward by a further GodetWidth / 2 before Locate
        ' sets it to FinLength. For example, GodetWidth 6 gives a top width of 3 and hem ends
        ' starting near dpF2h.X + 3 and dpF2h.X - 6, about 9 apart.
        dpP0.X = dpF2h.X - (udtSetting.GodetWidth / 2) : dpP0.Y = dpF2h.Y
        AddLineBP(dpF2h, dpP0)

        dpP1.X = dpF2h.X + (udtSetting.GodetWidth / 2)
        dpP1.Y = dpF2c.Y
        Locate(dpF2h, dpP1, udtSetting.FinLength, dpP1)
        AddLineBP(dpF2h, dpP1)

        dpP2.X = dpP0.X - (udtSetting.GodetWidth / 2)
        dpP2.Y = dpF2c.Y
        Locate(dpP0, dpP2, udtSetting.FinLength, dpP2)
        AddLineBP(dpP0, dpP2)

        AddLineBP(dpP2, dpP1)

        ' Pleat centre marks start just inside each top corner and run about 4 down the long
        ' edges, with their lower ends moved inward.
        Locate(dpF2h, dpP0, 2, P0) : Locate(dpF2h, dpP1, 4, P1)
        P1.X = P1.X - 2
        DrawPleatCenter(P0, P1)

        Locate(dpP0, dpF2h, 0.25, P0) : Locate(dpP0, dpP2, 4, P1)
        P1.X = P1.X + 0.25
        DrawPleatCenter(P0, P1)

        ' Widths across this panel are measured between points on its two slanted edges and added
        ' to the four level totals.
        Locate(dpF2h, dpP1, udtSetting.HipDepth, P0)
        Locate(dpP0, dpP2, udtSetting.HipDepth, P1)
        DrawMarkings(P0, P1)
        udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, P1)

        Locate(dpF2h, dpP1, (udtSetting.HipDepth + LegLength), P0)
        Locate(dpP0, dpP2, (udtSetting.HipDepth + LegLength), P1)
        DrawMarkings(P0, P1)
        udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, P1)

        Locate(dpF2h, dpP1, (udtSetting.HipDepth + (LegLength * 2)), P0)
        Locate(dpP0, dpP2, (udtSetting.HipDepth + (LegLength * 2)), P1)
        DrawMarkings(P0, P1)
        udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, P1)

        Locate(dpF2h, dpP1, (udtSetting.HipDepth + (LegLength * 3)), P0)
        Locate(dpP0, dpP2, (udtSetting.HipDepth + (LegLength * 3)), P1)
        DrawMarkings(P0, P1)
        udtLength.Length4 = udtLength.Length4 + LINELENGTH(P0, P1)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        AddLineBP(CbWaistPt, CbHem)
        ' The CB text sits 10 along the CB line from the waist.
        Locate(CbWaistPt, CbHem, 10, dpP0)
        DrawCBText(dpP0)

        AddLineBP(CbWaistPt, BSideWaist)

        ' Pleat marks sit 0.25 inside the CB and side edges of the back waist. The CB one takes
        ' its lower end 4 along the slanted CB line.
        dpP0.X = CbWaistPt.X + 0.25 : dpP0.Y = CbWaistPt.Y
        dpP1.X = dpP0.X : dpP1.Y = dpP0.Y - 4
        Locate(CbWaistPt, CbHem, 4, dpP1)
        dpP1.X = dpP1.X + 0.25
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = BSideWaist.X - 0.25 : dpP0.Y = BSideWaist.Y
        dpP1.X = dpP0.X : dpP1.Y = dpP0.Y - 4
        DrawPleatCenter(dpP0, dpP1)

        AddLineBP(BSideWaist, BSideHem)
        dpP0.X = BSideHem.X - 0.25 : dpP0.Y = BSideHem.Y
        AddArcBP(CbHem, dpP0, BSideHem)
        ' The back hip marking joins the side edge, HipDepth below the waist, to the point
        ' HipDepth along the slanted CB line.
        P0.X = BSideWaist.X : P0.Y = BSideWaist.Y - udtSetting.HipDepth
        Locate(CbWaistPt, CbHem, udtSetting.HipDepth, P1)
        DrawMarkings(P0, P1)
        udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, P1)

        Locate(BSideWaist, BSideHem, (udtSetting.HipDepth + LegLength), P0)
        Locate(CbWaistPt, CbHem, (udtSetting.HipDepth + LegLength), P1)
        DrawMarkings(P0, P1)
        udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, P1)

        Locate(BSideWaist, BSideHem, (udtSetting.HipDepth + (LegLength * 2)), P0)
        Locate(CbWaistPt, CbHem, (udtSetting.HipDepth + (LegLength * 2)), P1)
        DrawMarkings(P0, P1)
        udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, P1)

        Locate(BSideWaist, BSideHem, (udtSetting.HipDepth + (LegLength * 3)), P0)
        Locate(CbWaistPt, CbHem, (udtSetting.HipDepth + (LegLength * 3)), P1)
        DrawMarkings(P0, P1)
        udtLength.Length4 = udtLength.Length4 + LINELENGTH(P0, P1)

        dpP0.X = -5 : dpP0.Y = -5
        gsPieceName = "Front"
        DrawStyleText(dpP0, 100)

        dpP0.X = dpF1h.X - 5 : dpP0.Y = dpF1h.Y - 5
        gsPieceName = "Front Side Panel"
        DrawText(dpP0, 102)

        dpP0.X = -(gdBodyWidth - 9) : dpP0.Y = -5
        gsPieceName = "Back Side Panel"
        DrawText(dpP0, 105)

        dpP0.X = -gdBodyWidth : dpP0.Y = -5
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, False)

        ' Layers 102, 105 and 104 are moved left by the fixed amounts 25, 36 and 43.
        dpP0.X = -25 : dpP0.Y = 0
        SeparatePieces(102, dpP0)

        dpP0.X = -36 : dpP0.Y = 0
        SeparatePieces(105, dpP0)

        dpP0.X = -43 : dpP0.Y = 0
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts the gored front and side front. GetSkirtDimensions and the dart helper fill the
    ''' shared waist, hip and dart points, and the side front is split off at the dart. dAngle is
    ''' INCHtoRAD of a third of HemFlare. The side seam turns by -dAngle and the side front's dart
    ''' edge by +dAngle, so the gore widens toward the hem. Any exception goes to GeneralError with
    ''' this method's name, and whatever was already drawn stays.
    ''' </summary>
    Friend Sub GoredPetticoatSkirtFront()
        Dim dpCf As Point2d, dpL1 As Point2d
        Dim dpF1h As Point2d

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd,
                                   FWaist, BWaist, FDart, BDart)


            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            CalcFrontSkirtHemline(dpCf, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, dpCf)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            ' Both hem points start at the dart point's X on y = 0; they are turned and lengthened
            ' further down.
            FCenterHem.X = DartPt1.X : FCenterHem.Y = 0
            SideFrontHem.X = DartPt1.X : SideFrontHem.Y = 0

            dpL1.X = LDart1.X : dpL1.Y = LDart1.Y
            dpF1h.X = FSideWaist.X : dpF1h.Y = FSideWaist.Y

            dpP1.X = FSideWaist.X : dpP1.Y = SideFrontHem.Y
            dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)

            ' FSideHem becomes FSideHip turned by -dAngle about FSideWaist at the same distance.
            ' The last Locate then places it FinLength from FSideWaist along that line.
            LegLength = LINELENGTH(FSideHip, FSideWaist)
            LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)

            Locate(FSideWaist, FSideHem, (udtSetting.FinLength - udtSetting.SsDrop), FSideHem)
            Locate(FSideWaist, FSideHem, udtSetting.FinLength, FSideHem)
            AddLineBP(FSideWaist, FSideHem)

            ' The hip notch is HipDepth down the flared side seam.
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)

            RectangleMarking(dpP0)

            LegLength = LINELENGTH(dpL1, SideFrontHem)
            LinePt(dpL1, SideFrontHem, LegLength, dAngle, SideFrontHem)
            Locate(dpL1, SideFrontHem, udtSetting.FinLength, SideFrontHem)
            AddLineBP(dpL1, SideFrontHem)

            AddLineBP(LDart1, FSideWaist)
            ' The front waist length is the centre width FCwd plus the side front's span from the
            ' dart to the side.
            gdFWaistLength = FCwd + LINELENGTH(LDart1, FSideWaist)

            ' The grainline runs 2 left of the dart leg, from 2 below it to 2 above the hem.
            dpP0.X = LDart1.X - 2 : dpP0.Y = LDart1.Y - 2
            dpP1.X = LDart1.X - 2 : dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' The hem curve passes 3 left of and 0.25 below SideFrontHem, and its arc length
            ' becomes the starting value of gdFHemline.
            dpP1.X = SideFrontHem.X - 3 : dpP1.Y = SideFrontHem.Y - 0.25
            AddArcBP(FSideHem, dpP1, SideFrontHem)
            gdFHemline = LENGTHOFARC(SideFrontHem, dpP1, FSideHem)

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(CfWaistPt, RDart1)

            ' The centre front's dart edge is turned by -dAngle about DartPt1, the opposite way to
            ' the side front's edge, and is then made FinLength long from RDart1.
            FCenterHem.X = DartPt1.X : FCenterHem.Y = FCenterHem.Y

            LegLength = LINELENGTH(DartPt1, FCenterHem)
            LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)

            Locate(RDart1, FCenterHem, udtSetting.FinLength, FCenterHem)
            AddLineBP(RDart1, FCenterHem)

            AddLineBP(dpCf, FCenterHem)
            ' The front hem total adds the straight centre hem and gdFHemlineExt to the side arc.
            gdFHemline = gdFHemline + LINELENGTH(dpCf, FCenterHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            dpP0.X = -3 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 1 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Side Front"
            DrawText(dpP0, 109)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the gored back and side back in the same way as the front, but dAngle comes from half
    ''' of HemFlare. The side seam turns by 2·dAngle and the centre back's dart edge by 4·dAngle,
    ''' while the side back's dart edge is not turned. Five boning channels are then drawn across
    ''' the centre back and their lengths recorded. gdRuffleLength is summed from both hemlines at
    ''' the end, so GoredPetticoatSkirtFront must run first for gdFHemline to be current.
    ''' </summary>
    Friend Sub GoredPetticoatSkirtBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd,
                               FWaist, BWaist, FDart, BDart)
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' BSideWaist takes the hip's X, and LDart1 moves 2 in +X before the centre back edge is
        ' built from it.
        BSideWaist.X = BSideHip.X
        LDart1.X = LDart1.X + 2
        BCenterHem.X = DartPt1.X : BCenterHem.Y = 0
        SideBackHem.X = RDart1.X : SideBackHem.Y = 0

        Dim dpF1h As Point2d
        dpF1h.X = BSideWaist.X : dpF1h.Y = BSideWaist.Y
        dpP1.X = BSideWaist.X : dpP1.Y = SideBackHem.Y
        dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 2)

        LegLength = LINELENGTH(BSideHem, BSideWaist)
        LinePt(BSideWaist, BSideHem, LegLength, (dAngle * 2), BSideHem)
        Locate(BSideWaist, BSideHem, (udtSetting.FinLength - udtSetting.SsDrop), BSideHem)
        Locate(BSideWaist, BSideHem, udtSetting.FinLength, BSideHem)
        AddLineBP(BSideWaist, BSideHem)

        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)

        RectangleMarking(dpP0)

        ' The side back's dart edge keeps its direction and is only set to length FinLength from
        ' RDart1.
        Locate(RDart1, SideBackHem, udtSetting.FinLength, SideBackHem)
        AddLineBP(RDart1, SideBackHem)

        dpP1.X = SideBackHem.X + 3 : dpP1.Y = SideBackHem.Y - 0.25
        AddArcBP(BSideHem, dpP1, SideBackHem)
        gdBHemline = LENGTHOFARC(SideBackHem, dpP1, BSideHem)

        AddLineBP(RDart1, BSideWaist)
        ' The back waist length is the CB width BCwd plus the side back's waist span.
        gdBWaistLength = BCwd + LINELENGTH(RDart1, BSideWaist)

        dpP0.X = RDart1.X + 2 : dpP0.Y = RDart1.Y - 2
        dpP1.X = dpP0.X : dpP1.Y = BSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)

        LegLength = LINELENGTH(CbWaistPt, CbHem)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        AddLineBP(CbWaistPt, LDart1)
        BCenterHem.X = LDart1.X : BCenterHem.Y = BCenterHem.Y

        LegLength = LINELENGTH(LDart1, BCenterHem)
        LinePt(LDart1, BCenterHem, LegLength, (dAngle * 4), BCenterHem)

        Locate(LDart1, BCenterHem, (udtSetting.FinLength - udtSetting.SsDrop), BCenterHem)
        Locate(LDart1, BCenterHem, udtSetting.FinLength, BCenterHem)
        AddLineBP(LDart1, BCenterHem)

        LegLength = LINELENGTH(LDart1, BCenterHem)

        dpP0.X = CbHem.X + 0.25 : dpP0.Y = CbHem.Y
        AddArcBP(CbHem, dpP0, BCenterHem)
        gdBHemline = gdBHemline + LINELENGTH(CbHem, BCenterHem)

        ' The channels sit at 17%, 34%, 51%, 68% and 85% of LegLength, measured along
        ' LDart1→BCenterHem, on both long edges. For example, a length of 36 gives 6.12, 12.24,
        ' 18.36, 24.48 and 30.6. The CB line uses the same distances even if its own length
        ' differs.
        Locate(CbWaistPt, CbHem, (LegLength * 0.17), P0)
        Locate(CbWaistPt, CbHem, (LegLength * 0.17 * 2), P1)
        Locate(CbWaistPt, CbHem, (LegLength * 0.17 * 3), P2)
        Locate(CbWaistPt, CbHem, (LegLength * 0.17 * 4), P3)
        Locate(CbWaistPt, CbHem, (LegLength * 0.17 * 5), P4)

        Locate(LDart1, BCenterHem, (LegLength * 0.17), P0a)
        Locate(LDart1, BCenterHem, (LegLength * 0.17 * 2), P1a)
        Locate(LDart1, BCenterHem, (LegLength * 0.17 * 3), P2a)
        Locate(LDart1, BCenterHem, (LegLength * 0.17 * 4), P3a)
        Locate(LDart1, BCenterHem, (LegLength * 0.17 * 5), P4a)

        ' Each channel is a curve from the CB point, through a point 0.5 to its right, to the
        ' matching dart-edge point, and its arc length is recorded.
        dpP0.X = P0.X + 0.5 : dpP0.Y = P0.Y
        DrawBoningCenterCurve(P0, dpP0, P0a)
        udtLength.Length1 = LENGTHOFARC(P0, dpP0, P0a)

        dpP0.X = P1.X + 0.5 : dpP0.Y = P1.Y

        DrawBoningCenterCurve(P1, dpP0, P1a)
        udtLength.Length2 = LENGTHOFARC(P1, dpP0, P1a)
        ' Width1 records the spacing between the first two channels along CB.
        udtLength.Width1 = LINELENGTH(P0, P1)

        dpP0.X = P2.X + 0.5 : dpP0.Y = P2.Y
        DrawBoningCenterCurve(P2, dpP0, P2a)
        udtLength.Length3 = LENGTHOFARC(P2, dpP0, P2a)

        dpP0.X = P3.X + 0.5 : dpP0.Y = P3.Y
        DrawBoningCenterCurve(P3, dpP0, P3a)
        udtLength.Length4 = LENGTHOFARC(P3, dpP0, P3a)
        ' Width2 is the gap left below the fifth dart-edge point. The last channel starts that
        ' same distance up from CbHem on CB, so it ends at P4a but does not start at P4.
        udtLength.Width2 = LINELENGTH(P4a, BCenterHem)

        Locate(CbHem, CbWaistPt, udtLength.Width2, P5)
        dpP0.X = P5.X + 0.5 : dpP0.Y = P5.Y
        DrawBoningCenterCurve(P5, dpP0, P4a)
        udtLength.Length5 = LENGTHOFARC(P5, dpP0, P4a)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = RDart1.X + 2 : dpP0.Y = RDart1.Y - 4
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' The side back moves left by the front hip plus twice HemFlare, and the back moves a
        ' further 23.
        dpP0.X = -(FHip + (udtSetting.HemFlare * 2)) : dpP0.Y = 0
        SeparatePieces(105, dpP0)

        dpP0.X = dpP0.X - 23 : dpP0.Y = 0
        SeparatePieces(104, dpP0)

        ' The ruffle length is the combined front and back hem.
        gdRuffleLength = gdFHemline + gdBHemline
    End Sub

    ''' <summary>
    ''' Drafts one gathered rectangle SkirtGathers·WaistCir/2 wide and FinLength tall, with the
    ''' waist on top at y = FinLength and the hem on y = 0. For example, gathers 2 and WaistCir 28
    ''' give a panel 28 wide, and gdRuffleLength becomes that hem width.
    ''' </summary>
    Friend Sub DirndlPetticoat()
        Dim dWidth As Double = udtSetting.SkirtGathers * udtMeas.WaistCir / 2

        CfWaistPt.X = 0 : CfWaistPt.Y = udtSetting.FinLength
        CbWaistPt.X = -dWidth : CbWaistPt.Y = CfWaistPt.Y

        CfHem.X = 0 : CfHem.Y = 0
        CbHem.X = -dWidth : CbHem.Y = 0
        GetLayer(iLayerNum, colLayerColor, 1)

        ' The waist lengths are the ungathered quarter waist with ease, for example (28 + 2) / 4 =
        ' 7.5 each, so a waistband built from them is WaistCir + WaistEase long.
        gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        gdBWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4

        DrawDirndlSkirtFrontCasing(CfWaistPt, CbWaistPt)
        Locate(CbWaistPt, CbHem, udtSetting.HipDepth, dpP0)

        AddLineBP(CfWaistPt, CfHem)
        AddLineBP(CbWaistPt, CbHem)
        AddLineBP(CfHem, CbHem)
        gdRuffleLength = LINELENGTH(CfHem, CbHem)

        ' Two bands of lines are measured up from the hem. Each has boning at a fraction of
        ' FinLength and 4 below it, with a marking midway, once at 0.5 and once at 0.33. For
        ' example, FinLength 30 gives boning at 15 and 11 with a marking at 13, then boning at 9.9
        ' and 5.9 with a marking at 7.9.
        dpP0.X = CbWaistPt.X : dpP0.Y = (udtSetting.FinLength * 0.5)
        dpP1.X = CfWaistPt.X : dpP1.Y = dpP0.Y
        DrawBoningCenter(dpP0, dpP1)

        dpP0.X = CbWaistPt.X : dpP0.Y = (udtSetting.FinLength * 0.5) - 2
        dpP1.X = CfWaistPt.X : dpP1.Y = dpP0.Y
        DrawMarkings(dpP0, dpP1)

        dpP0.X = CbWaistPt.X : dpP0.Y = (udtSetting.FinLength * 0.5) - 4
        dpP1.X = CfWaistPt.X : dpP1.Y = dpP0.Y
        DrawBoningCenter(dpP0, dpP1)

        dpP0.X = CbWaistPt.X : dpP0.Y = (udtSetting.FinLength * 0.33)
        dpP1.X = CfWaistPt.X : dpP1.Y = dpP0.Y
        DrawBoningCenter(dpP0, dpP1)

        dpP0.X = CbWaistPt.X : dpP0.Y = (udtSetting.FinLength * 0.33) - 2
        dpP1.X = CfWaistPt.X : dpP1.Y = dpP0.Y
        DrawMarkings(dpP0, dpP1)

        dpP0.X = CbWaistPt.X : dpP0.Y = (udtSetting.FinLength * 0.33) - 4
        dpP1.X = CfWaistPt.X : dpP1.Y = dpP0.Y
        DrawBoningCenter(dpP0, dpP1)

        dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Dirndl"
        DrawStyleText(dpP0, 108)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

    End Sub

End Module
