''' <summary>
''' Draws the front and back yoke pattern pieces for several yoke placements: neckline, armscye,
''' chest, shoulder, tuxedo, and a back yoke with darts cut at the armscye. Each routine follows the
''' same order. It draws the neckline down to the yoke depth, then the shoulder line, then the
''' armhole curve where there is one, recording its length in a global. It then closes the lower
''' yoke edge with a straight line, or a shallow arc for yoke style 2. Finally it labels the piece,
''' adds seam allowance when SeamAll is positive, and moves the piece with SeparatePieces. Front
''' pieces use layer 131 and back pieces layer 132. The module-level points and numbers are scratch
''' values reused by every routine.
''' </summary>
Module modYokes
  'Yokes to be draw at regular waist level
  Dim lReturnVal As Long
  Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
  ''' <summary>
  ''' FHip and BHip are filled by GetHip in the back routines; LegLength holds a measured distance
  ''' that is then used to place a point.
  ''' </summary>
  Dim FHip As Double, BHip As Double, LegLength As Double
  ''' <summary>
  ''' Only ChestYokeFront, ChestYokeBack and ArmscyeDartedYokeBack write this field; the other
  ''' routines take a YokeDepth parameter that hides it.
  ''' </summary>
  Dim YokeDepth As Double
  ''' <summary>
  ''' Point where the horizontal yoke line crosses the back armhole, found by FindArcInt.
  ''' </summary>
  Dim YokePt As Point2d
  Dim P0 As Point2d, P1 As Point2d

  ''' <summary>
  ''' Sets gdFShLth and gdFArmTop as side effects; the yoke edge here is always straight, with no
  ''' YokeStyle choice.
  ''' </summary>
  Friend Sub NecklineYokeFront(ByVal ShoulderPt As Point2d, ByVal ArmscyeTop As Point2d, ByVal UarmMid As Point2d, ByVal BustAdj As Double, ByVal YokeDepth As Double)
    ' The front piece is drawn on layer 131, and the same number goes to DrawText, AddSeams and
    ' SeparatePieces so they act on this piece.
    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)

    DrawYokeFrontNeckline(YokeDepth, BustAdj)

    DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

    gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
    ' The upper armhole is a three-point arc from ShoulderPt through UarmMid to ArmscyeTop; its
    ' length is kept globally in gdFArmTop.
    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
    gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

    ' X = 0 is centre front, so this line runs level at the yoke depth out to the armhole.
    dpP0.X = 0.0
    dpP0.Y = YokeDepth
    AddLineBP(dpP0, ArmscyeTop)

    dpP0.X = -4
    dpP0.Y = YokeDepth
    gsPieceName = "Yoke Front"
    DrawText(dpP0, 131)

    ' Seam allowance is added only for a positive SeamAll; zero leaves the bare outline.
    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(131, colYFront, True)
    End If

    ' The front is moved with X 0; the Y is set per garment type.
    dpP0.X = 0.0
    ' Garment type 5 gets a Y offset of 10 for separation; every other type gets 5.
    Select Case giGarmentType
      Case 5
        dpP0.Y = 10
      Case Else
        dpP0.Y = 5
    End Select
    SeparatePieces(131, dpP0)

  End Sub

  Friend Sub NecklineYokeBack(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d, ByVal YokeDepth As Double)

    ' No layer or colour is set here; labelling, seams and separation all target layer 132.
    DrawYokeBackNeckline(YokeDepth)

    DrawBackShoulderLine(BNeckPt, ShoulderPt)

    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
    gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

    ' The back sits at negative X with centre back at -gdBodyWidth. Style 2 curves the edge
    ' through a point 0.25 inside centre back. For example, gdBodyWidth 10 gives an arc from (-10,
    ' d) through (-9.75, d) to ArmscyeTop; other styles draw a straight line.
    Select Case udtStyle.YokeStyle
      Case 2
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeDepth
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = YokeDepth
        AddArcBP(dpP0, dpP1, ArmscyeTop)
      Case Else
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, ArmscyeTop)
    End Select

    ' Label sits 3 units in from centre back at the yoke depth.
    dpP0.X = -(gdBodyWidth - 3)
    dpP0.Y = YokeDepth
    gsPieceName = "Yoke Back"
    DrawText(dpP0, 132)
    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(132, colYBack, True)
    End If

    ' X comes from GetSeparatePiecesBackOffset; only Y is then overwritten per garment type.
    GetSeparatePiecesBackOffset(dpP0)
    Select Case giGarmentType
      Case 5
        dpP0.Y = 10
      Case Else
        dpP0.Y = 5
    End Select
    SeparatePieces(132, dpP0)
  End Sub

  Friend Sub ArmscyeYokeFront(ByVal ShoulderPt As Point2d, ByVal ArmscyeTop As Point2d, ByVal UarmMid As Point2d, ByVal BustAdj As Double, ByVal YokeDepth As Double)
    'draw with Yoke at Armscye

    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)

    DrawYokeFrontNeckline(YokeDepth, BustAdj)

    DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

    gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
    gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

    ' Style 2 runs the arc from ArmscyeTop through (-0.25, depth) to centre front, the reverse
    ' point order from the back pieces.
    Select Case udtStyle.YokeStyle
      Case 2
        dpP0.X = 0.0
        dpP0.Y = YokeDepth

        dpP1.X = -0.25
        dpP1.Y = YokeDepth
        AddArcBP(ArmscyeTop, dpP1, dpP0)
      Case Else
        dpP0.X = 0.0
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, ArmscyeTop)
    End Select

    dpP0.X = -4
    ' The label is placed 2 units along Y from ArmscyeTop rather than at the yoke depth.
    dpP0.Y = ArmscyeTop.Y + 2
    gsPieceName = "Yoke Front"
    DrawText(dpP0, 131)

    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(131, colYFront, True)
    End If

    Select Case giGarmentType
      Case 5
        dpP0.X = 0.0
        dpP0.Y = 10
      Case Else
        dpP0.X = 0.0
        dpP0.Y = 5
    End Select
    SeparatePieces(131, dpP0)

  End Sub

  Friend Sub ArmscyeYokeBack(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d, YokeDepth As Double)
    'Draw with yoke at the armscye

    GetHip(FHip, BHip)

    DrawYokeBackNeckline(YokeDepth)

    DrawBackShoulderLine(BNeckPt, ShoulderPt)

    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
    gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

    Select Case udtStyle.YokeStyle
      Case 2
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeDepth
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = YokeDepth
        AddArcBP(dpP0, dpP1, ArmscyeTop)
      Case Else
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, ArmscyeTop)
    End Select

    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = ArmscyeTop.Y + 2
    gsPieceName = "Yoke Back"
    DrawText(dpP0, 132)
    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(132, colYBack, True)
    End If

    GetSeparatePiecesBackOffset(dpP0)
    Select Case giGarmentType
      Case 5
        dpP0.Y = 10
      Case Else
        dpP0.Y = 5
    End Select
    SeparatePieces(132, dpP0)
  End Sub

  ''' <summary>
  ''' The yoke meets the side at YokeSsPt, so the front carries the whole armhole (upper and lower
  ''' arcs) plus a side-seam segment.
  ''' </summary>
  Friend Sub ChestYokeFront(ByVal ShoulderPt As Point2d, ByVal YokeSsPt As Point2d, ByVal ArmscyeTop As Point2d, ByVal UarmMid As Point2d, ByVal LArmMid As Point2d, ByVal FArmDepth As Point2d, ByVal BustAdj As Double)
    'draw with yoke at chest level

    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)

    ' Styles 2 and 3 drop the centre-front end by FYokeDepth while the side end stays at YokeSsPt.
    ' For example, YokeSsPt.Y 9 with FYokeDepth 1.5 gives 7.5 at centre front, a slanted edge;
    ' other styles stay level at YokeSsPt.Y.
    Select Case udtStyle.YokeStyle
      Case 2, 3
        YokeDepth = YokeSsPt.Y - udtSetting.FYokeDepth
      Case Else
        YokeDepth = YokeSsPt.Y
    End Select

    DrawYokeFrontNeckline(YokeDepth, BustAdj)

    DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

    gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
    gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

    ' The incoming LArmMid is discarded; the lower arc's middle point is always 0.25 off
    ' ArmscyeTop in Y at the same X.
    LArmMid.X = ArmscyeTop.X
    LArmMid.Y = ArmscyeTop.Y - 0.25
    AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
    gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
    ' Full front armhole length is the sum of the two arcs just measured.
    gdFArmLength = gdFArmTop + gdFArmBot
    ' ArmscyeTop gets a filled rectangle mark on the front; ChestYokeBack uses a filled circle at
    ' the same point.
    FilledRectangleMarking(ArmscyeTop)

    ' Style 3 is a straight slanted edge and style 2 an arc through (-0.25, depth); others use a
    ' level line at YokeSsPt.Y, matching the depth chosen above.
    Select Case udtStyle.YokeStyle
      Case 3
        dpP0.X = 0.0
        dpP0.Y = YokeSsPt.Y - udtSetting.FYokeDepth
        AddLineBP(dpP0, YokeSsPt)
      Case 2
        dpP0.X = 0.0
        dpP0.Y = YokeSsPt.Y - udtSetting.FYokeDepth
        dpP1.X = -0.25
        dpP1.Y = YokeSsPt.Y - udtSetting.FYokeDepth
        AddArcBP(YokeSsPt, dpP1, dpP0)
      Case Else
        dpP0.X = 0.0
        dpP0.Y = YokeSsPt.Y
        AddLineBP(dpP0, YokeSsPt)
    End Select
    ' Closes the side between the armhole bottom and the yoke edge.
    AddLineBP(FArmDepth, YokeSsPt)

    dpP0.X = -4
    dpP0.Y = ArmscyeTop.Y
    gsPieceName = "Yoke Front"
    DrawText(dpP0, 131)

    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(131, colYFront, True)
    End If

    Select Case giGarmentType
      Case 5
        dpP0.X = 0.0
        dpP0.Y = 10
      Case Else
        dpP0.X = 0.0
        dpP0.Y = 5
    End Select
    SeparatePieces(131, dpP0)

  End Sub

  Friend Sub ChestYokeBack(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal YokeSsPt As Point2d, ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d)

    ' Same depth rule as the front but using BYokeDepth.
    Select Case udtStyle.YokeStyle
      Case 2, 3
        YokeDepth = YokeSsPt.Y - udtSetting.BYokeDepth
      Case Else
        YokeDepth = YokeSsPt.Y
    End Select

    GetHip(FHip, BHip)

    DrawYokeBackNeckline(YokeDepth)

    DrawBackShoulderLine(BNeckPt, ShoulderPt)

    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
    gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

    ' Middle point of the lower back armhole arc, 0.25 off ArmscyeTop in Y, mirroring the front.
    dpP1.X = ArmscyeTop.X
    dpP1.Y = ArmscyeTop.Y - 0.25
    AddArcBP(ArmscyeTop, dpP1, BArmDepth)
    gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
    gdBArmLength = gdBArmTop + gdBArmBot
    FilledCircleMarking(ArmscyeTop)
    ' Side-seam segment from the armhole bottom down to the yoke edge.
    AddLineBP(BArmDepth, YokeSsPt)

    Select Case udtStyle.YokeStyle
      Case 3
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeSsPt.Y - udtSetting.BYokeDepth
        AddLineBP(dpP0, YokeSsPt)
      Case 2
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeSsPt.Y - udtSetting.BYokeDepth
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = YokeSsPt.Y - udtSetting.BYokeDepth
        AddArcBP(dpP0, dpP1, YokeSsPt)
      Case Else
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeSsPt.Y
        AddLineBP(dpP0, YokeSsPt)
    End Select

    dpP0.X = -(gdBodyWidth - 2)
    ' Label placed 2 units along Y from YokeSsPt.
    dpP0.Y = YokeSsPt.Y + 2
    gsPieceName = "Yoke Back"
    DrawText(dpP0, 132)
    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(132, colYBack, True)
    End If

    GetSeparatePiecesBackOffset(dpP0)
    Select Case giGarmentType
      Case 5
        dpP0.Y = 10
      Case Else
        dpP0.Y = 5
    End Select
    SeparatePieces(132, dpP0)
  End Sub

  ''' <summary>
  ''' No armhole is drawn; the yoke edge ends at ShoulderPt, and the shoulder length is measured
  ''' from NeckPt rather than gdpFNeckPt.
  ''' </summary>
  Friend Sub ShoulderYokeFront(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal BustAdj As Double, ByVal YokeDepth As Double)
    'Draw with Yoke at Shoulder line

    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)

    DrawYokeFrontNeckline(YokeDepth, BustAdj)

    DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

    gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

    Select Case udtStyle.YokeStyle
      Case 2
        dpP0.X = 0.0
        dpP0.Y = YokeDepth

        dpP1.X = -0.25
        dpP1.Y = YokeDepth
        AddArcBP(ShoulderPt, dpP1, dpP0)
      Case Else
        dpP0.X = 0.0
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, ShoulderPt)
    End Select

    dpP0.X = -4
    dpP0.Y = ShoulderPt.Y - 1
    gsPieceName = "Yoke Front"
    DrawText(dpP0, 131)

    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(131, colYFront, True)
    End If

    ' The non-type-5 Y offset is 4 here, not the 5 used by the other front pieces.
    Select Case giGarmentType
      Case 5
        dpP0.X = 0.0
        dpP0.Y = 10
      Case Else
        dpP0.X = 0.0
        dpP0.Y = 4
    End Select
    SeparatePieces(131, dpP0)
  End Sub

  ''' <summary>
  ''' The shoulder is drawn only to MidShlth, and the yoke edge starts there.
  ''' </summary>
  Friend Sub TuxedoYokeFront(ByVal NeckPt As Point2d, ByVal MidShlth As Point2d, ByVal BustAdj As Double, ByVal YokeDepth As Double)

    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)

    DrawYokeFrontNeckline(YokeDepth, BustAdj)

    AddLineBP(NeckPt, MidShlth)

    Select Case udtStyle.YokeStyle
      Case 2 'curved
        ' dpP0 is 1 unit past MidShlth in X at the yoke depth. LegLength is its level distance to
        ' centre front: MidShlth.X = -5 gives dpP0.X = -4 and LegLength 4. Locate uses that length
        ' to place P0 from dpP0 and MidShlth, and the curve ends there.
        dpP0.X = (MidShlth.X + 1)
        dpP0.Y = YokeDepth

        dpP1.X = 0.0
        dpP1.Y = YokeDepth

        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, MidShlth, LegLength, P0)
        AddLineBP(P0, MidShlth)

        dpP2.X = -0.25
        dpP2.Y = YokeDepth
        ' The curve runs from centre front through (-0.25, depth) to P0.
        AddArcBP(dpP1, dpP2, P0)

      Case 3 'straight
        dpP0.X = 0.0
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, MidShlth)

      Case Else
        ' The default makes a corner: down from MidShlth to one unit past it, then level to centre
        ' front.
        dpP0.X = (MidShlth.X + 1)
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, MidShlth)

        dpP1.X = 0.0
        dpP1.Y = YokeDepth
        AddLineBP(dpP0, dpP1)

    End Select

    dpP0.X = -4
    dpP0.Y = MidShlth.Y - 1
    gsPieceName = "Yoke Front"
    DrawText(dpP0, 131)

    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(131, colYFront, True)
    End If

    Select Case giGarmentType
      Case 5
        ' The tuxedo front is also shifted 4 in X when separated, unlike the other front pieces.
        dpP0.X = 4
        dpP0.Y = 10
      Case Else
        dpP0.X = 4
        dpP0.Y = 4
    End Select
    SeparatePieces(131, dpP0)
  End Sub

  ''' <summary>
  ''' The back yoke edge ends at ShoulderPt, so no armhole arc or gdBArmTop is set.
  ''' </summary>
  Friend Sub ShoulderYokeBack(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d, YokeDepth As Double)
    'Draw with Yoke at Shoulder line

    GetHip(FHip, BHip)

    DrawYokeBackNeckline(YokeDepth)

    DrawBackShoulderLine(BNeckPt, ShoulderPt)

    Select Case udtStyle.YokeStyle
      Case 2
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeDepth
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = YokeDepth
        AddArcBP(dpP0, dpP1, ShoulderPt)
      Case Else
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, ShoulderPt)
    End Select

    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = ShoulderPt.Y
    gsPieceName = "Yoke Back"
    DrawText(dpP0, 132)

    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(132, colYBack, True)
    End If

    GetSeparatePiecesBackOffset(dpP0)
    Select Case giGarmentType
      Case 5
        dpP0.Y = 10
      Case Else
        dpP0.Y = 5
    End Select

    SeparatePieces(132, dpP0)
  End Sub

  Friend Sub ArmscyeDartedYokeBack(ByRef BNeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef UarmMid As Point2d, ByRef ArmscyeTop As Point2d, ByRef BArmDepth As Point2d)

    ' The depth comes from measurements, not a parameter: Cb 16, BNeckDepth 1 and BYokeDepth 6
    ' give 9.
    YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth

    ' A depth below BArmDepth.Y is moved to 0.25 past it, so the result is never below
    ' BArmDepth.Y. For example, BArmDepth.Y 10 and depth 9 give 10.25.
    If YokeDepth < BArmDepth.Y Then YokeDepth = BArmDepth.Y + 0.25

    DrawYokeBackNeckline(YokeDepth)

    ' BDarts picks how the shoulder line is drawn. In every case, FDartShape 2 with FDarts 4 adds
    ' ease circles 0.5 in from each shoulder end.
    Select Case udtStyle.BDarts
      Case 0 'side waist

        CalcBackArmscyeDarts()

        AddLineBP(gdpBNeckPt, gdpBShldPt)

        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Then
          Locate(gdpBShldPt, gdpBNeckPt, 0.5, P0)
          Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)

          FilledEaseCircleMarking(P0)
          FilledEaseCircleMarking(P1)
        End If

      Case 1, 5  'Front Armscye with shoulder shortened
        CalcBackShoulderDarts()
        ' The dart is drawn only when gbBackShoulderDart is set and FNeckline is not 4 or 7. The
        ' shoulder is then split into two segments around dart legs from gdpBShoulderDtPt.
        If gbBackShoulderDart = False Or udtStyle.FNeckline = 4 Or udtStyle.FNeckline = 7 Then
          AddLineBP(gdpBNeckPt, gdpBShldPt)
        Else
          AddLineBP(gdpBNeckPt, gdpLeftBackDt)

          DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
          DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)

          AddLineBP(gdpBShldPt, gdpRightBackDt)

          TrueBackShoulderDart()
        End If

        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
          Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
          Locate(gdpBNeckPt, gdpLeftBackDt, 0.5, P1)

          FilledEaseCircleMarking(P0)
          FilledEaseCircleMarking(P1)
        End If

      Case 2  'Armscye centered
        CalcBackArmscyeDarts()
        ' Case 2 starts the shoulder at the BNeckPt argument rather than gdpBNeckPt.
        AddLineBP(BNeckPt, gdpBShldPt)

        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Then
          Locate(gdpBShldPt, BNeckPt, 0.5, P0)
          Locate(BNeckPt, gdpBShldPt, 0.5, P1)

          FilledEaseCircleMarking(P0)
          FilledEaseCircleMarking(P1)
        End If

      Case 3 'armscye
        AddLineBP(gdpBNeckPt, gdpBShldPt)

        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
          Locate(gdpBShldPt, gdpBNeckPt, 0.5, P0)
          Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)
          FilledEaseCircleMarking(P0)
          FilledEaseCircleMarking(P1)
        End If

      Case 4  'center
        AddLineBP(gdpBNeckPt, gdpBShldPt)

        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
          Locate(gdpBShldPt, gdpBNeckPt, 0.5, P0)
          Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)

          FilledEaseCircleMarking(P0)
          FilledEaseCircleMarking(P1)
        End If
    End Select

    ' A level yoke line from -gdBodyWidth to 0 is cut against the armhole. Where the depth falls
    ' decides which arc it meets and how much armhole is kept.
    If YokeDepth > UarmMid.Y Then
      dpP0.X = -gdBodyWidth
      dpP0.Y = YokeDepth

      dpP1.X = 0.0
      dpP1.Y = YokeDepth

      FindArcInt(dpP0, dpP1, ShoulderPt, UarmMid, ArmscyeTop, YokePt, P0, lReturnVal)
      ' The kept arc ends at YokePt, so a new middle point is taken by LocatePtArc at half the
      ' straight ShoulderPt–YokePt distance.
      LegLength = LINELENGTH(ShoulderPt, YokePt)
      LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, LegLength / 2, dpP1)

      AddArcBP(ShoulderPt, dpP1, YokePt)
      gdBArmTop = LENGTHOFARC(ShoulderPt, dpP1, YokePt)
    ElseIf YokeDepth > ArmscyeTop.Y Then
      dpP0.X = -gdBodyWidth
      dpP0.Y = YokeDepth

      dpP1.X = 0.0
      dpP1.Y = YokeDepth

      ' In this range UarmMid is kept as the middle point of the shortened arc.
      FindArcInt(dpP0, dpP1, ShoulderPt, UarmMid, ArmscyeTop, YokePt, P0, lReturnVal)
      AddArcBP(ShoulderPt, UarmMid, YokePt)
      gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, YokePt)
    Else
      dpP0.X = -gdBodyWidth
      dpP0.Y = YokeDepth

      dpP1.X = 0.0
      dpP1.Y = YokeDepth

      ' The lower armhole is modelled as an arc through a point 0.25 in X from BArmDepth. The
      ' whole upper arc is kept, and gdBArmTop adds the piece of lower arc up to YokePt.
      P1.X = BArmDepth.X - 0.25
      P1.Y = BArmDepth.Y
      FindArcInt(dpP0, dpP1, ArmscyeTop, P1, BArmDepth, YokePt, P0, lReturnVal)
      AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
      gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
      LegLength = LINELENGTH(ArmscyeTop, YokePt)
      LocatePtArc(ArmscyeTop, P1, BArmDepth, LegLength / 2, dpP1)

      AddArcBP(ArmscyeTop, dpP1, YokePt)
      gdBArmTop = gdBArmTop + LENGTHOFARC(ArmscyeTop, dpP1, YokePt)
    End If

    dpP0.X = -gdBodyWidth
    dpP0.Y = YokeDepth

    ' The bottom edge is always a straight line from centre back to YokePt, regardless of
    ' YokeStyle.
    AddLineBP(dpP0, YokePt)

    dpP0.X = -(gdBodyWidth - 2)
    ' Label placed 2 units along Y from the armhole intersection.
    dpP0.Y = YokePt.Y + 2
    gsPieceName = "Yoke Back"
    DrawText(dpP0, 132)

    If (udtSetting.SeamAll > 0.0) Then
      AddSeams(132, colYBack, True)
    End If

    GetSeparatePiecesBackOffset(dpP0)
    Select Case giGarmentType
      Case 5
        dpP0.Y = 10
      Case Else
        dpP0.Y = 5
    End Select

    SeparatePieces(132, dpP0)

  End Sub

End Module
