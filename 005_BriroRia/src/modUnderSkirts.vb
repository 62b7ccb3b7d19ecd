''' <summary>
''' Drafts petticoat and underskirt pattern pieces (a waistband, a hoop skirt, a crinoline, a gored
''' petticoat front and back, and a dirndl) as lines, arcs and markings in the active CAD drawing.
''' Each piece has its own layer and colour. Each routine builds its points from udtMeas and
''' udtSetting, draws the outline, marks horizontal levels, adds seam allowance when SeamAll is
''' above zero, labels the piece, then moves overlapping pieces apart with SeparatePieces. The
''' private Point2d and Double fields are scratch values shared by every routine and reassigned by
''' each one. Results are handed on through globals: waist lengths, udtLength, hemlines and ruffle
''' length. PetticoatWaistband reads the waist lengths that the skirt routines leave behind.
''' </summary>
Module modUnderSkirts

  Private bReturnVal As Boolean
  Private SideFrontHem As Point2d
  Private SideBackHem As Point2d
  Private FCenterHem As Point2d
  Private BCenterHem As Point2d
  Private CfHem As Point2d
  Private CbHem As Point2d
  ''' <summary>
  ''' Scratch endpoints for one drawing call at a time; every use assigns both X and Y first, so
  ''' nothing carries over between steps.
  ''' </summary>
  Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
  Private BSideWaist As Point2d
  Private FSideHip As Point2d
  Private BSideHip As Point2d
  Private FCwd As Double
  Private BCwd As Double
  Private FHip As Double
  Private BHip As Double
  Private FWaist As Double
  Private BWaist As Double
  Private CfWaistPt As Point2d
  Private CbWaistPt As Point2d
  Private dAngle As Double
  Private FSideHem As Point2d
  Private BSideHem As Point2d
  Private BDart As Double
  Private FDart As Double
  Private FSideWaist As Point2d
  Private LDart1 As Point2d
  Private DartPt1 As Point2d
  Private RDart1 As Point2d
  ''' <summary>
  ''' LegLength means something different in each routine: the spacing between marking levels, a
  ''' seam length fed to LinePt, or the gore edge length used for boning.
  ''' </summary>
  Private LegLength As Double, LegLength1 As Double
  ''' <summary>
  ''' Scratch points that the Locate and LinePt calls write into; each is read only after the call
  ''' that fills it.
  ''' </summary>
  Private P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d, P5 As Point2d
  Private P0a As Point2d, P1a As Point2d, P2a As Point2d, P3a As Point2d, P4a As Point2d

  ''' <summary>
  ''' Draws the waistband as a rectangle with one corner at the origin, stretching left. Its length
  ''' comes from gdFWaistLength and gdBWaistLength, so it reflects whichever skirt routine last set
  ''' them.
  ''' </summary>
  Friend Sub PetticoatWaistband()

    gActiveCAD.SetLayer(-1, 135)
    gActiveCAD.SetColor(-1, colWaistband)

    dpP0.X = 0
    dpP0.Y = 0
    ' The length is twice the sum of front and back waist lengths. For example, 8 and 7 give a
    ' band from x = -30 to 0, WaistbandWidth high.
    dpP1.X = -(gdFWaistLength + gdBWaistLength) * 2

    dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    dpP0.X = -(gdFWaistLength + gdBWaistLength) * 2

    dpP0.Y = udtSetting.WaistbandWidth
    dpP1.X = 0

    dpP1.Y = udtSetting.WaistbandWidth
    AddLineBP(dpP0, dpP1)

    dpP0.X = 0
    dpP0.Y = 0
    dpP1.X = 0
    dpP1.Y = udtSetting.WaistbandWidth

    AddLineBP(dpP0, dpP1)

    dpP0.X = -(gdFWaistLength + gdBWaistLength) * 2
    dpP0.Y = 0
    dpP1.X = -(gdFWaistLength + gdBWaistLength) * 2
    dpP1.Y = udtSetting.WaistbandWidth

    AddLineBP(dpP0, dpP1)

    ' Seam allowance is added before the label, so the label is not outlined.
    If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

    dpP0.X = -6
    dpP0.Y = udtSetting.WaistbandWidth
    gsPieceName = "Waistband"
    DrawText(dpP0, 135)

    dpP0.X = 0

    ' Moves the band below the skirt pieces by six band widths, all within layer 135.
    dpP0.Y = -(udtSetting.WaistbandWidth * 6)
    SeparatePieces(135, dpP0)

  End Sub


  ''' <summary>
  ''' Drafts the front, side and back panels of a hoop skirt. Each panel gets three horizontal hoop
  ''' marks, and their widths are summed into udtLength.
  ''' </summary>
  Friend Sub HoopSkirt()

    Dim dHip As Double
    Dim SideP0 As Point2d
    Dim SideP1 As Point2d
    Dim SideP2 As Point2d
    Dim SideP3 As Point2d

    ' The first hoop mark sits one and a half hip depths below the waist. For example, HipDepth 8
    ' gives 12.
    Dim dAddedDepth As Double = udtSetting.HipDepth * 1.5

    ' The panel widths use twice the hip circumference. For example, HipCir 40 gives dHip 80, so
    ' the front is 12 wide at the waist (80/4 - 8) and 20 at the hem.
    dHip = (2 * udtMeas.HipCir)

    CfWaistPt.X = 0
    CfWaistPt.Y = 0

    FSideWaist.X = -(dHip * 1 / 4 - dHip * 0.1)
    FSideWaist.Y = 0

    FSideHem.X = -(dHip * 1 / 4)
    FSideHem.Y = -udtSetting.FinLength

    CfHem.X = 0
    CfHem.Y = -udtSetting.FinLength


    ' The back panel is drawn at x = -gdBodyWidth with its side seam pointing right, so it mirrors
    ' the front.
    CbWaistPt.X = -gdBodyWidth
    CbWaistPt.Y = 0

    BSideWaist.X = -(gdBodyWidth - (dHip * 1 / 4 - dHip * 0.1))
    BSideWaist.Y = 0

    CbHem.X = CbWaistPt.X
    CbHem.Y = -udtSetting.FinLength

    BSideHem.X = -(gdBodyWidth - dHip * 1 / 4)
    BSideHem.Y = -udtSetting.FinLength

    ' The side panel is centred on x = 0, on top of the front. With dHip 80 it runs from -12 to 12
    ' at the waist and from -20 to 20 at the hem. SeparatePieces later moves it clear.
    SideP0.X = dHip * 1 / 4 - dHip * 0.1
    SideP0.Y = 0
    SideP1.X = -(dHip * 1 / 4 - dHip * 0.1)

    SideP1.Y = 0
    SideP2.X = dHip * 1 / 4

    SideP2.Y = -udtSetting.FinLength
    SideP3.X = -(dHip * 1 / 4)

    SideP3.Y = -udtSetting.FinLength
    'Draw front of skirt
    gActiveCAD.SetLayer(-1, 108)
    gActiveCAD.SetColor(-1, colLFront)

    DrawCF(CfWaistPt, CfHem)

    ' The centre front line is extended by SeamAll past both the waist and the hem.
    If (udtSetting.SeamAll > 0) Then
      dpP0.X = CfWaistPt.X
      dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll

      DrawCF(CfWaistPt, dpP0)

      dpP0.X = CfHem.X
      dpP0.Y = CfHem.Y - udtSetting.SeamAll

      DrawCF(CfHem, dpP0)

    End If

    AddLineBP(CfWaistPt, FSideWaist)

    ' This is the front waist only. Half of the side panel waist is added after the side panel is
    ' drawn.
    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

    AddLineBP(FSideWaist, FSideHem)
    AddLineBP(CfHem, FSideHem)

    ' Length4 collects the hem width of every panel. The side and back hems are added to it below.
    udtLength.Length4 = LINELENGTH(CfHem, FSideHem)
    ' The three marks are spaced evenly between the first mark and the hem. For example, FinLength
    ' 36 and dAddedDepth 12 give LegLength 8, so the marks fall 12, 20 and 28 down the side seam.
    LegLength = (udtSetting.FinLength - dAddedDepth) / 3

    ' Each mark runs horizontally from centre front (x = 0) to the side seam. Its length becomes
    ' that level's front width.
    Locate(FSideWaist, FSideHem, dAddedDepth, P0)

    dpP0.X = 0
    dpP0.Y = P0.Y

    DrawMarkings(dpP0, P0)

    udtLength.Length1 = LINELENGTH(dpP0, P0)

    Locate(FSideWaist, FSideHem, dAddedDepth + LegLength, P0)

    dpP0.X = 0
    dpP0.Y = P0.Y
    DrawMarkings(dpP0, P0)

    udtLength.Length2 = LINELENGTH(dpP0, P0)

    Locate(FSideWaist, FSideHem, dAddedDepth + (LegLength * 2), P0)

    dpP0.X = 0
    dpP0.Y = P0.Y

    DrawMarkings(dpP0, P0)

    udtLength.Length3 = LINELENGTH(dpP0, P0)

    gActiveCAD.SetLayer(-1, 109)
    gActiveCAD.SetColor(-1, colLSFront)

    AddLineBP(SideP0, SideP1)
    LegLength1 = LINELENGTH(SideP0, SideP1)
    gdFWaistLength = gdFWaistLength + (LegLength1 / 2)

    AddLineBP(SideP0, SideP2)
    AddLineBP(SideP1, SideP3)
    AddLineBP(SideP2, SideP3)

    udtLength.Length4 = udtLength.Length4 + LINELENGTH(SideP2, SideP3)

    Locate(SideP0, SideP2, dAddedDepth, P0)
    Locate(SideP1, SideP3, dAddedDepth, P1)
    DrawMarkings(P0, P1)

    ' Each side mark joins the two slanted edges at the same distance down each edge.
    udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, P1)

    Locate(SideP0, SideP2, dAddedDepth + LegLength, P0)
    Locate(SideP1, SideP3, dAddedDepth + LegLength, P1)
    DrawMarkings(P0, P1)

    udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, P1)

    Locate(SideP0, SideP2, dAddedDepth + (LegLength * 2), P0)
    Locate(SideP1, SideP3, dAddedDepth + (LegLength * 2), P1)

    DrawMarkings(P0, P1)

    udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, P1)

    gActiveCAD.SetLayer(-1, 112)
    gActiveCAD.SetColor(-1, colLBack)

    AddLineBP(CbWaistPt, CbHem)

    dpP0.X = CbWaistPt.X
    ' A rectangle mark on centre back, one HipDepth below the waist.
    dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth

    RectangleMarking(dpP0)

    AddLineBP(CbWaistPt, BSideWaist)


    gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
    gdBWaistLength = gdBWaistLength + (LegLength1 / 2)

    AddLineBP(BSideWaist, BSideHem)
    AddLineBP(CbHem, BSideHem)

    udtLength.Length4 = udtLength.Length4 + LINELENGTH(CbHem, BSideHem)

    Locate(BSideWaist, BSideHem, dAddedDepth, P0)

    dpP0.X = -gdBodyWidth
    dpP0.Y = P0.Y

    DrawMarkings(dpP0, P0)

    udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, dpP0)

    Locate(BSideWaist, BSideHem, dAddedDepth + LegLength, P0)

    dpP0.X = -gdBodyWidth
    dpP0.Y = P0.Y

    DrawMarkings(dpP0, P0)

    udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, dpP0)

    Locate(BSideWaist, BSideHem, dAddedDepth + (LegLength * 2), P0)

    dpP0.X = -gdBodyWidth
    dpP0.Y = P0.Y

    DrawMarkings(dpP0, P0)

    udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, dpP0)

    dpP0.X = -5
    dpP0.Y = -5


    gsPieceName = "Hoop Skirt Front"

    DrawText(dpP0, 108)

    dpP0.X = -(gdBodyWidth - 5)
    dpP0.Y = -5

    gsPieceName = "Hoop Skirt Back"


    DrawText(dpP0, 112)

    dpP0.X = -5
    dpP0.Y = -5


    gsPieceName = "Hoop Skirt Side"


    DrawText(dpP0, 109)

    If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, False)

    ' The offsets scale with dHip, so the side and back panels clear the front for any hip size.
    dpP0.X = -(dHip * 0.6)

    dpP0.Y = 0
    SeparatePieces(109, dpP0)


    dpP0.X = -(dHip * 1.1)

    dpP0.Y = 0
    SeparatePieces(112, dpP0)

  End Sub

  ''' <summary>
  ''' Drafts a four-panel crinoline: front, front side, back side with a godet, and back. Four marks
  ''' per panel are summed into udtLength.Length1 to Length4.
  ''' </summary>
  Friend Sub Crinoline()

    Dim SideP0 As Point2d
    Dim SideP1 As Point2d

    ' A GodetWidth of zero is replaced by 10 in udtSetting itself, so the default is kept after
    ' this call.
    If udtSetting.GodetWidth = 0 Then udtSetting.GodetWidth = 10

    GetWaist(FWaist, BWaist)

    GetHip(FHip, BHip)

    ' The waistband length comes straight from GetWaist, with no side panel share added.
    gdFWaistLength = FWaist
    gdBWaistLength = BWaist

    CfWaistPt.X = 0
    CfWaistPt.Y = 0

    FSideWaist.X = -FWaist
    FSideWaist.Y = 0

    FSideHip.X = -FHip
    FSideHip.Y = -udtSetting.HipDepth

    FSideHem.X = -FWaist
    FSideHem.Y = -udtSetting.FinLength

    CfHem.X = 0
    CfHem.Y = -udtSetting.FinLength

    ' The hem point is moved onto the line from the waist through the hip point, FinLength from
    ' the waist, so the side seam follows the hip slope.
    Locate(FSideWaist, FSideHip, udtSetting.FinLength, FSideHem)

    CbWaistPt.X = -gdBodyWidth
    CbWaistPt.Y = 0

    CbHem.X = CbWaistPt.X - udtSetting.GodetWidth
    CbHem.Y = -udtSetting.FinLength

    ' The back panel is only 3 units wide at the waist and at the hem side.
    BSideWaist.X = CbWaistPt.X + 3
    BSideWaist.Y = 0

    BSideHem.X = BSideWaist.X
    BSideHem.Y = -udtSetting.FinLength

    Locate(CbWaistPt, CbHem, udtSetting.FinLength, CbHem)

    SideP0.X = 0
    SideP0.Y = 0

    SideP1.X = -BHip
    SideP1.Y = 0

    Dim SideP2 As New Point2d
    Dim SideP3 As New Point2d

    SideP2.X = 0
    SideP2.Y = -udtSetting.FinLength

    SideP3.X = -BHip
    SideP3.Y = -udtSetting.FinLength

    'Draw front of skirt
    gActiveCAD.SetLayer(-1, 108)
    gActiveCAD.SetColor(-1, colLFront)

    DrawCF(CfWaistPt, CfHem)
    ' The handle of the centre front line just drawn is fetched, and only if that succeeds is it
    ' tagged with mirror line data.
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

    If udtSetting.SeamAll > 0 Then
      dpP0.X = CfWaistPt.X
      dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll

      DrawCF(CfWaistPt, dpP0)

      dpP0.X = CfHem.X
      dpP0.Y = CfHem.Y - udtSetting.SeamAll

      DrawCF(CfHem, dpP0)

    End If

    ' The hip point is re-placed on the final straight side seam, HipDepth down, and replaces the
    ' one from GetHip.
    Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)

    dpP0.X = 0
    dpP0.Y = FSideHip.Y

    DrawMarkings(dpP0, FSideHip)

    udtLength.Length1 = LINELENGTH(dpP0, FSideHip)

    RectangleMarking(FSideHip)

    AddLineBP(CfWaistPt, FSideWaist)

    ' Points one unit in from each end of the waist-to-hip seam are turned by gdRAngle, in
    ' opposite senses at each end. They are joined to form a narrow strip along that stretch.
    Locate(FSideWaist, FSideHip, 1, P0)
    Locate(FSideHip, FSideWaist, 1, P1)

    LinePt(FSideWaist, P0, 1, -gdRAngle, P0)
    LinePt(FSideHip, P1, 1, gdRAngle, P1)

    AddLineBP(FSideWaist, P0)
    AddLineBP(FSideHip, P1)
    AddLineBP(P0, P1)

    AddLineBP(FSideHip, FSideHem)
    dpP0.X = CfHem.X - 0.25
    dpP0.Y = CfHem.Y

    ' The hem is an arc through a middle point 0.25 left of centre front, so it bows slightly.
    AddArcBP(CfHem, dpP0, FSideHem)

    ' Below the hip, the three marks split the rest of the length into quarters. For example,
    ' FinLength 36 and HipDepth 8 give 7, so marks fall at 15, 22 and 29.
    LegLength = (udtSetting.FinLength - udtSetting.HipDepth) / 4

    Locate(FSideWaist, FSideHem, udtSetting.HipDepth + LegLength, P0)

    dpP0.X = 0
    dpP0.Y = P0.Y
    DrawMarkings(dpP0, P0)

    udtLength.Length2 = LINELENGTH(dpP0, P0)

    Locate(FSideWaist, FSideHem, udtSetting.HipDepth + (LegLength * 2), P0)

    dpP0.X = 0
    dpP0.Y = P0.Y
    DrawMarkings(dpP0, P0)

    udtLength.Length3 = LINELENGTH(dpP0, P0)

    Locate(FSideWaist, FSideHem, udtSetting.HipDepth + (LegLength * 3), P0)

    dpP0.X = 0
    dpP0.Y = P0.Y
    DrawMarkings(dpP0, P0)

    udtLength.Length4 = LINELENGTH(dpP0, P0)

    gActiveCAD.SetLayer(-1, 109)
    gActiveCAD.SetColor(-1, colLSFront)

    AddLineBP(SideP0, SideP1)

    CircleMarking(SideP0)

    ' An extra edge runs one unit right of the side panel from the waist down to hip depth and
    ' back to x = 0.
    dpP0.X = 1
    dpP0.Y = SideP0.Y
    dpP1.X = 1
    dpP1.Y = -udtSetting.HipDepth
    dpP2.X = SideP2.X
    dpP2.Y = -udtSetting.HipDepth

    AddLineBP(SideP0, dpP0)
    AddLineBP(dpP0, dpP1)
    AddLineBP(dpP1, dpP2)
    AddLineBP(dpP2, SideP2)
    AddLineBP(SideP1, SideP3)
    AddLineBP(SideP2, SideP3)

    P0.X = SideP0.X
    ' The side panel's hip mark is horizontal at HipDepth, matching Length1 on the front.
    P0.Y = SideP0.Y - udtSetting.HipDepth

    P1.X = SideP1.X

    P1.Y = P0.Y

    DrawMarkings(P0, P1)

    udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, P1)

    RectangleMarking(P0)

    Locate(SideP0, SideP2, udtSetting.HipDepth + LegLength, P0)
    Locate(SideP1, SideP3, udtSetting.HipDepth + LegLength, P1)
    DrawMarkings(P0, P1)

    udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, P1)

    Locate(SideP0, SideP2, udtSetting.HipDepth + (LegLength * 2), P0)
    Locate(SideP1, SideP3, udtSetting.HipDepth + (LegLength * 2), P1)

    DrawMarkings(P0, P1)

    udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, P1)


    Locate(SideP0, SideP2, udtSetting.HipDepth + (LegLength * 3), P0)
    Locate(SideP1, SideP3, udtSetting.HipDepth + (LegLength * 3), P1)
    DrawMarkings(P0, P1)

    udtLength.Length4 = udtLength.Length4 + LINELENGTH(P0, P1)

    gActiveCAD.SetLayer(-1, 113)
    gActiveCAD.SetColor(-1, colLSBack)


    ' The godet spreads half a GodetWidth to each side of SideP1. Each slanted edge is then cut to
    ' FinLength, and the hem joins the two lower ends.
    dpP0.X = SideP1.X - (udtSetting.GodetWidth / 2)
    dpP0.Y = SideP1.Y
    AddLineBP(SideP1, dpP0)

    dpP1.X = SideP1.X + (udtSetting.GodetWidth / 2)
    dpP1.Y = SideP3.Y
    Locate(SideP1, dpP1, udtSetting.FinLength, dpP1)

    AddLineBP(SideP1, dpP1)

    dpP2.X = dpP0.X - (udtSetting.GodetWidth / 2)
    dpP2.Y = SideP3.Y
    Locate(dpP0, dpP2, udtSetting.FinLength, dpP2)
    AddLineBP(dpP0, dpP2)
    AddLineBP(dpP2, dpP1)

    ' These are pleat centre guides near the top of each godet edge, nudged sideways by fixed
    ' small amounts.
    Locate(SideP1, dpP0, 2, P0)
    Locate(SideP1, dpP1, 4, P1)
    P1.X = P1.X - 2
    DrawPleatCenter(P0, P1)

    Locate(dpP0, SideP1, 0.25, P0)
    Locate(dpP0, dpP2, 4, P1)
    P1.X = P1.X + 0.25
    DrawPleatCenter(P0, P1)

    Locate(SideP1, dpP1, udtSetting.HipDepth, P0)
    Locate(dpP0, dpP2, udtSetting.HipDepth, P1)
    DrawMarkings(P0, P1)

    udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, P1)

    Locate(SideP1, dpP1, udtSetting.HipDepth + LegLength, P0)
    Locate(dpP0, dpP2, udtSetting.HipDepth + LegLength, P1)
    DrawMarkings(P0, P1)

    udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, P1)

    Locate(SideP1, dpP1, udtSetting.HipDepth + (LegLength * 2), P0)
    Locate(dpP0, dpP2, udtSetting.HipDepth + (LegLength * 2), P1)

    DrawMarkings(P0, P1)

    udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, P1)

    Locate(SideP1, dpP1, udtSetting.HipDepth + (LegLength * 3), P0)
    Locate(dpP0, dpP2, udtSetting.HipDepth + (LegLength * 3), P1)
    DrawMarkings(P0, P1)

    udtLength.Length4 = udtLength.Length4 + LINELENGTH(P0, P1)

    gActiveCAD.SetLayer(-1, 112)
    gActiveCAD.SetColor(-1, colLBack)


    AddLineBP(CbWaistPt, CbHem)

    Locate(CbWaistPt, CbHem, 10, dpP0)
    DrawCBText(dpP0)

    AddLineBP(CbWaistPt, BSideWaist)

    ' A pleat guide runs 4 down centre back, moved 0.25 right. Another guide starts 0.25 left of
    ' the back side seam.
    dpP0.X = CbWaistPt.X + 0.25
    dpP0.Y = CbWaistPt.Y
    dpP1.X = dpP0.X
    dpP1.Y = dpP0.Y - 4

    Locate(CbWaistPt, CbHem, 4, dpP1)
    dpP1.X = dpP1.X + 0.25

    DrawPleatCenter(dpP0, dpP1)




    dpP0.X = BSideWaist.X - 0.25
    dpP0.Y = BSideWaist.Y

    dpP1.X = dpP0.X
    dpP1.Y = dpP0.Y - 4

    DrawPleatCenter(dpP0, dpP1)

    AddLineBP(BSideWaist, BSideHem)

    dpP0.X = BSideHem.X - 0.25
    dpP0.Y = BSideHem.Y

    AddArcBP(CbHem, dpP0, BSideHem)

    P0.X = BSideWaist.X
    P0.Y = BSideWaist.Y - udtSetting.HipDepth

    Locate(CbWaistPt, CbHem, udtSetting.HipDepth, P1)

    DrawMarkings(P0, P1)

    ' The back panel's hip mark runs from the straight side seam to the slanted centre back, at
    ' HipDepth on each.
    udtLength.Length1 = udtLength.Length1 + LINELENGTH(P0, P1)

    Locate(BSideWaist, BSideHem, udtSetting.HipDepth + LegLength, P0)
    Locate(CbWaistPt, CbHem, udtSetting.HipDepth + LegLength, P1)
    DrawMarkings(P0, P1)

    udtLength.Length2 = udtLength.Length2 + LINELENGTH(P0, P1)

    Locate(BSideWaist, BSideHem, udtSetting.HipDepth + (LegLength * 2), P0)
    Locate(CbWaistPt, CbHem, udtSetting.HipDepth + (LegLength * 2), P1)
    DrawMarkings(P0, P1)

    udtLength.Length3 = udtLength.Length3 + LINELENGTH(P0, P1)

    Locate(BSideWaist, BSideHem, udtSetting.HipDepth + (LegLength * 3), P0)
    Locate(CbWaistPt, CbHem, udtSetting.HipDepth + (LegLength * 3), P1)
    DrawMarkings(P0, P1)

    udtLength.Length4 = udtLength.Length4 + LINELENGTH(P0, P1)

    dpP0.X = -5
    dpP0.Y = -5


    gsPieceName = "Front"

    DrawText(dpP0, 108)

    dpP0.X = SideP0.X - 5
    dpP0.Y = SideP0.Y - 5

    gsPieceName = "Front Side Panel"

    DrawText(dpP0, 109)

    dpP0.X = -(gdBodyWidth - 7)
    dpP0.Y = -5


    gsPieceName = "Back Side Panel"

    DrawText(dpP0, 113)

    dpP0.X = -gdBodyWidth
    dpP0.Y = -5


    gsPieceName = "Back"

    DrawText(dpP0, 112)

    If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, False)
    If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, False)
    If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, False)

    ' These are fixed offsets, not derived from measurements.
    dpP0.X = -25
    dpP0.Y = 0
    SeparatePieces(109, dpP0)

    dpP0.X = -36
    dpP0.Y = 0
    SeparatePieces(113, dpP0)


    dpP0.X = -43
    dpP0.Y = 0
    SeparatePieces(112, dpP0)

  End Sub

  ''' <summary>
  ''' Drafts the front of the gored petticoat. The side front gore is split from the front at the
  ''' single dart, and both flare by a third of HemFlare. Errors go to GeneralError.
  ''' </summary>
  Friend Sub GoredPetticoatSkirtFront()

    Dim hemP0 As Point2d
    Dim hemP1 As Point2d
    Dim CenterHem As Point2d

    Try

      gActiveCAD.SetLayer(-1, 108)
      gActiveCAD.SetColor(-1, colLFront)

      ' Fills the shared module fields with the waist, hip, dart and width values, and the dart
      ' and hemline calls below build on them.
      GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip,
                         BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

      CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

      CalcFrontSkirtHemline(CenterHem, FSideHip, FSideHem)

      SkirtFrontSeams(CfWaistPt, CenterHem)

      'Front Gore side panel
      gActiveCAD.SetLayer(-1, 109)
      gActiveCAD.SetColor(-1, colLSFront)

      ' These seeds share the dart's X with Y = 0. LinePt and Locate then turn and stretch them
      ' into the gore's lower corners.
      FCenterHem.X = DartPt1.X
      FCenterHem.Y = 0

      SideFrontHem.X = DartPt1.X
      SideFrontHem.Y = 0


      hemP0.X = LDart1.X
      hemP0.Y = LDart1.Y

      hemP1.X = FSideWaist.X
      hemP1.Y = FSideWaist.Y

      dpP1.X = FSideWaist.X
      dpP1.Y = SideFrontHem.Y

      ' Turns a third of HemFlare into an angle. It is used as -dAngle on the side seam and the
      ' front edge, and as +dAngle on the gore's inner edge.
      dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)

      LegLength = LINELENGTH(FSideHip, FSideWaist)

      LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)

      Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
      Locate(FSideWaist, FSideHem, udtSetting.FinLength, FSideHem)

      AddLineBP(FSideWaist, FSideHem)

      Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)


      RectangleMarking(dpP0)

      LegLength = LINELENGTH(hemP0, SideFrontHem)

      LinePt(hemP0, SideFrontHem, LegLength, dAngle, SideFrontHem)
      Locate(hemP0, SideFrontHem, udtSetting.FinLength, SideFrontHem)

      AddLineBP(hemP0, SideFrontHem)

      AddLineBP(LDart1, FSideWaist)

      ' The front waistband length is the centre front waist width plus the side front gore's
      ' waist.
      gdFWaistLength = FCwd + LINELENGTH(LDart1, FSideWaist)

      dpP0.X = LDart1.X - 2
      dpP0.Y = LDart1.Y - 2

      dpP1.X = LDart1.X - 2
      dpP1.Y = FSideHem.Y + 2

      Call DrawGrainline(dpP0, dpP1)


      dpP1.X = SideFrontHem.X - 3
      dpP1.Y = SideFrontHem.Y - 0.25

      ' The hem is an arc through a point 3 in from the gore's inner corner and 0.25 lower. Its
      ' arc length starts gdFHemline.
      Call AddArcBP(FSideHem, dpP1, SideFrontHem)

      gdFHemline = LengthOfArc(SideFrontHem, dpP1, FSideHem)

      gActiveCAD.SetLayer(-1, 108)
      gActiveCAD.SetColor(-1, colLFront)

      AddLineBP(CfWaistPt, RDart1)

      FCenterHem.X = DartPt1.X
      FCenterHem.Y = FCenterHem.Y


      LegLength = LINELENGTH(DartPt1, FCenterHem)

      LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)

      Locate(RDart1, FCenterHem, udtSetting.FinLength, FCenterHem)

      AddLineBP(RDart1, FCenterHem)

      AddLineBP(CenterHem, FCenterHem)


      ' The front hem total adds the straight front hem and gdFHemlineExt to the gore arc.
      ' GoredPetticoatSkirtBack uses it for gdRuffleLength.
      gdFHemline = gdFHemline + LINELENGTH(CenterHem, FCenterHem) + gdFHemlineExt


      If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
      If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

      dpP0.X = -3
      dpP0.Y = CfWaistPt.Y - 4

      gsPieceName = "Front"

      DrawStyleText(dpP0, 108)

      dpP0.X = FSideHip.X + 1
      dpP0.Y = CfWaistPt.Y - 4


      gsPieceName = "Side Front"

      DrawText(dpP0, 109)

      dpP0.X = -10
      dpP0.Y = 0
      SeparatePieces(109, dpP0)

    Catch ex As Exception

      ' Only the method name and the exception are passed on. Any pieces already drawn stay in the
      ' drawing.
      Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

  ''' <summary>
  ''' Drafts the gored petticoat back and side back, flaring by half of HemFlare. It adds five
  ''' curved boning lines, then sets gdRuffleLength from both hemlines, so the front should be
  ''' drafted first.
  ''' </summary>
  Friend Sub GoredPetticoatSkirtBack()

    Dim hemP0 As Point2d

    gActiveCAD.SetLayer(-1, 112)
    gActiveCAD.SetColor(-1, colLBack)

    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip,
                       BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

    CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

    CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

    SkirtBackSeams(CbWaistPt, CbHem)

    'Side Back w/gore
    gActiveCAD.SetLayer(-1, 113)
    gActiveCAD.SetColor(-1, colLSBack)

    ' The side back waist point is moved to the hip's X, so the side seam starts straight above
    ' the hip.
    BSideWaist.X = BSideHip.X

    ' The back panel's gore edge starts 2 further from centre back than the dart point.
    LDart1.X = LDart1.X + 2

    BCenterHem.X = DartPt1.X
    BCenterHem.Y = 0

    SideBackHem.X = RDart1.X
    SideBackHem.Y = 0

    hemP0.X = BSideWaist.X
    hemP0.Y = BSideWaist.Y

    dpP1.X = BSideWaist.X
    dpP1.Y = SideBackHem.Y

    dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 2)

    LegLength = LINELENGTH(BSideHem, BSideWaist)

    LinePt(BSideWaist, BSideHem, LegLength, dAngle * 2, BSideHem)

    Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
    Locate(BSideWaist, BSideHem, udtSetting.FinLength, BSideHem)

    AddLineBP(BSideWaist, BSideHem)
    Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)


    RectangleMarking(dpP0)

    Locate(RDart1, SideBackHem, udtSetting.FinLength, SideBackHem)

    AddLineBP(RDart1, SideBackHem)

    dpP1.X = SideBackHem.X + 3
    dpP1.Y = SideBackHem.Y - 0.25

    AddArcBP(BSideHem, dpP1, SideBackHem)
    gdBHemline = LengthOfArc(SideBackHem, dpP1, BSideHem)

    AddLineBP(RDart1, BSideWaist)

    ' The back waistband length is the centre back waist width plus the side back gore waist.
    gdBWaistLength = BCwd + LINELENGTH(RDart1, BSideWaist)

    dpP0.X = RDart1.X + 2
    dpP0.Y = RDart1.Y - 2

    dpP1.X = dpP0.X
    dpP1.Y = BSideHem.Y + 2

    Call DrawGrainline(dpP0, dpP1)

    'Back base skirt

    LegLength = LINELENGTH(CbWaistPt, CbHem)
    gActiveCAD.SetLayer(-1, 112)
    gActiveCAD.SetColor(-1, colLBack)

    AddLineBP(CbWaistPt, LDart1)

    BCenterHem.X = LDart1.X
    BCenterHem.Y = BCenterHem.Y

    LegLength = LINELENGTH(LDart1, BCenterHem)

    LinePt(LDart1, BCenterHem, LegLength, dAngle * 4, BCenterHem)


    Locate(LDart1, BCenterHem, udtSetting.FinLength - udtSetting.SsDrop, BCenterHem)
    Locate(LDart1, BCenterHem, udtSetting.FinLength, BCenterHem)

    AddLineBP(LDart1, BCenterHem)


    ' From here on LegLength is the length of the back panel's gore edge. It sets the boning
    ' spacing on both the centre back and gore edges.
    LegLength = LINELENGTH(LDart1, BCenterHem)

    dpP0.X = CbHem.X + 0.25
    dpP0.Y = CbHem.Y

    AddArcBP(CbHem, dpP0, BCenterHem)


    gdBHemline = gdBHemline + LINELENGTH(CbHem, BCenterHem)

    ' The points sit at 17, 34, 51, 68 and 85 percent of that length. For example, 30 gives 5.1,
    ' 10.2, 15.3, 20.4 and 25.5.
    Locate(CbWaistPt, CbHem, LegLength * 0.17, P0)
    Locate(CbWaistPt, CbHem, LegLength * 0.17 * 2, P1)
    Locate(CbWaistPt, CbHem, LegLength * 0.17 * 3, P2)
    Locate(CbWaistPt, CbHem, LegLength * 0.17 * 4, P3)

    Locate(CbWaistPt, CbHem, LegLength * 0.17 * 5, P4)

    Locate(LDart1, BCenterHem, LegLength * 0.17, P0a)

    Locate(LDart1, BCenterHem, LegLength * 0.17 * 2, P1a)

    Locate(LDart1, BCenterHem, LegLength * 0.17 * 3, P2a)

    Locate(LDart1, BCenterHem, LegLength * 0.17 * 4, P3a)

    Locate(LDart1, BCenterHem, LegLength * 0.17 * 5, P4a)


    dpP0.X = P0.X + 0.5
    dpP0.Y = P0.Y

    DrawBoningCenterCurve(P0, dpP0, P0a)


    udtLength.Length1 = LengthOfArc(P0, dpP0, P0a)

    dpP0.X = P1.X + 0.5
    dpP0.Y = P1.Y
    DrawBoningCenterCurve(P1, dpP0, P1a)

    udtLength.Length2 = LengthOfArc(P1, dpP0, P1a)


    ' Width1 is the spacing between the first two boning levels on centre back, which is 0.17 of
    ' LegLength.
    udtLength.Width1 = LINELENGTH(P0, P1)

    dpP0.X = P2.X + 0.5
    dpP0.Y = P2.Y
    DrawBoningCenterCurve(P2, dpP0, P2a)

    udtLength.Length3 = LengthOfArc(P2, dpP0, P2a)

    dpP0.X = P3.X + 0.5
    dpP0.Y = P3.Y
    DrawBoningCenterCurve(P3, dpP0, P3a)
    udtLength.Length4 = LengthOfArc(P3, dpP0, P3a)

    ' Width2 is the gap between the last gore edge point and the hem. P5 is set the same distance
    ' up from the centre back hem, so the fifth boning curve ends evenly with the hem.
    udtLength.Width2 = LINELENGTH(P4a, BCenterHem)

    Locate(CbHem, CbWaistPt, udtLength.Width2, P5)

    dpP0.X = P5.X + 0.5
    dpP0.Y = P5.Y
    DrawBoningCenterCurve(P5, dpP0, P4a)
    udtLength.Length5 = LengthOfArc(P5, dpP0, P4a)


    If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)


    dpP0.X = -(gdBodyWidth - 1)
    dpP0.Y = CbWaistPt.Y - 4
    gsPieceName = "Back"
    DrawText(dpP0, 112)

    dpP0.X = RDart1.X + 2
    dpP0.Y = RDart1.Y - 4
    gsPieceName = "Side Back"
    DrawText(dpP0, 113)

    dpP0.X = -30
    dpP0.Y = 0
    SeparatePieces(113, dpP0)

    dpP0.X = -50
    dpP0.Y = 0
    SeparatePieces(112, dpP0)

    ' The total ruffle length combines the latest front and back hemlines.
    gdRuffleLength = gdFHemline + gdBHemline

  End Sub

  ''' <summary>
  ''' Drafts a gathered dirndl petticoat as one rectangle, with the hem on y = 0 and the waist at y
  ''' = FinLength. It has two casing bands for boning.
  ''' </summary>
  Friend Sub DirndlPetticoat()

    Dim dGathers As Double


    ' The width is the gathering ratio times half the waist. For example, ratio 2 and waist 30
    ' give a 30-wide panel.
    dGathers = udtSetting.SkirtGathers * udtMeas.WaistCir / 2

    CfWaistPt.X = 0
    CfWaistPt.Y = udtSetting.FinLength

    CbWaistPt.X = -dGathers
    CbWaistPt.Y = CfWaistPt.Y

    CfHem.X = 0
    CfHem.Y = 0

    CbHem.X = -dGathers
    CbHem.Y = 0

    gActiveCAD.SetLayer(-1, 108)
    gActiveCAD.SetColor(-1, colLFront)

    ' Each quarter gets waist plus ease over four. For example, 28 and 2 give 7.5 each, so the
    ' waistband is 30 long.
    gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
    gdBWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4

    DrawDirndlSkirtFrontCasing(CfWaistPt, CbWaistPt)

    Locate(CbWaistPt, CbHem, udtSetting.HipDepth, dpP0)


    AddLineBP(CfWaistPt, CfHem)
    AddLineBP(CbWaistPt, CbHem)
    AddLineBP(CfHem, CbHem)

    ' The ruffle length is the full hem width, the same as dGathers.
    gdRuffleLength = LINELENGTH(CfHem, CbHem)

    dpP0.X = CbWaistPt.X
    dpP0.Y = udtSetting.FinLength * 0.5
    dpP1.X = CfWaistPt.X
    dpP1.Y = dpP0.Y

    DrawBoningCenter(dpP0, dpP1)

    dpP0.X = CbWaistPt.X
    dpP0.Y = udtSetting.FinLength * 0.5 - 2
    dpP1.X = CfWaistPt.X
    dpP1.Y = dpP0.Y
    DrawMarkings(dpP0, dpP1)

    dpP0.X = CbWaistPt.X
    dpP0.Y = udtSetting.FinLength * 0.5 - 4
    dpP1.X = CfWaistPt.X
    dpP1.Y = dpP0.Y
    DrawBoningCenter(dpP0, dpP1)


    dpP0.X = CbWaistPt.X
    ' The lower casing starts at a third of the length. For example, FinLength 30 gives 9.9, 7.9
    ' and 5.9.
    dpP0.Y = udtSetting.FinLength * 0.33
    dpP1.X = CfWaistPt.X
    dpP1.Y = dpP0.Y
    DrawBoningCenter(dpP0, dpP1)

    dpP0.X = CbWaistPt.X
    dpP0.Y = udtSetting.FinLength * 0.33 - 2
    dpP1.X = CfWaistPt.X
    dpP1.Y = dpP0.Y
    DrawMarkings(dpP0, dpP1)

    dpP0.X = CbWaistPt.X
    dpP0.Y = udtSetting.FinLength * 0.33 - 4
    dpP1.X = CfWaistPt.X
    dpP1.Y = dpP0.Y
    DrawBoningCenter(dpP0, dpP1)

    dpP0.X = -4
    dpP0.Y = CfWaistPt.Y - 4

    gsPieceName = "Dirndl"
    DrawStyleText(dpP0, 108)

    If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

  End Sub

End Module
