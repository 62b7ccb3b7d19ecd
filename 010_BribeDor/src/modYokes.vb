''' <summary>
''' Draws the front and back yoke pattern pieces for five yoke variants: neckline, armscye, chest,
''' shoulder and tuxedo. Each front routine selects layer 131 and colour colYFront, then draws the
''' neckline to the yoke depth, the shoulder line and, in most variants, the armhole arc. It then
''' draws a lower yoke edge whose shape depends on udtStyle.YokeStyle: a straight line, a shallow
''' arc or a two-segment point. Each back routine draws the mirror image around the centre-back line
''' x = -gdBodyWidth on piece number 132, but does not itself select a layer or colour. Every
''' routine then labels the piece, adds seams when SeamAll is positive, and calls SeparatePieces
''' with an offset chosen by giGarmentType. The module-level points dpP0, dpP1, dpP2 and P0 are
''' scratch values that each routine overwrites before using them.
''' </summary>
Module modYokes
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d

    ''' <summary>
    ''' Scratch distance used only by the tuxedo style 2 edge.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Output point filled by LocateMid or Locate and read straight afterwards.
    ''' </summary>
    Private P0 As Point2d
    ' NECKLINE YOKE FRONT
    ' Reviewed on 10-31-2016
    Friend Sub NecklineYokeFront(ByVal ShoulderPt As Point2d, ByVal ArmscyeTop As Point2d,
                               ByVal UarmMid As Point2d, ByVal YokeDepth As Double)
        ' Number 131 identifies the front yoke piece, and the later DrawText, AddSeams and
        ' SeparatePieces calls reuse it, so all of them must stay in step.
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        'yokes can be different yoke depth for F & B
        DrawYokeFrontNeckline(YokeDepth)
        DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
        ' The stored shoulder length is the straight neck-to-shoulder distance, not a curve
        ' length.
        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop) ' creates top arc
        ' Records the length of the three-point arc from the shoulder through UarmMid to the top
        ' of the armscye.
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        ' This variant ignores YokeStyle and always draws a straight lower edge from centre front
        ' (x = 0) at the yoke depth to ArmscyeTop.
        dpP0.X = 0 : dpP0.Y = YokeDepth : AddLineBP(dpP0, ArmscyeTop)
        ' The label anchor sits 4 units to the left of centre front, on the yoke line.
        dpP0.X = -4 : dpP0.Y = YokeDepth
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If
        ' Garment type 5 uses a Y offset of 10 for separating the piece; every other type uses 5.
        Select Case giGarmentType
            Case 5
                dpP0.X = 0 : dpP0.Y = 10
            Case Else
                dpP0.X = 0 : dpP0.Y = 5
        End Select
        SeparatePieces(131, dpP0)
    End Sub

    Friend Sub NecklineYokeBack(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d,
                               ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d, ByVal YokeDepth As Double)
        DrawYokeBackNeckline(YokeDepth)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop) ' creates top arc
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        ' Style 2 bends the lower edge through a point 0.25 in from centre back at the same depth.
        ' For example, with gdBodyWidth 10 the arc runs from (-10, YD) through (-9.75, YD) to
        ' ArmscyeTop.
        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = -gdBodyWidth : dpP0.Y = YokeDepth
                dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = YokeDepth
                AddArcBP(dpP0, dpP1, ArmscyeTop)
            Case Else
                dpP0.X = -gdBodyWidth : dpP0.Y = YokeDepth : AddLineBP(dpP0, ArmscyeTop)
        End Select
        ' The label is placed 3 units in from centre back.
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = YokeDepth
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If
        Select Case giGarmentType
            Case 5
                dpP0.X = gdBackXOffset : dpP0.Y = 10
            Case Else
                dpP0.X = gdBackXOffset : dpP0.Y = 5
        End Select
        SeparatePieces(132, dpP0)
    End Sub

    ' ARMSCYE YOKE FRONT
    ' Reviewed on 10-31-2016
    Friend Sub ArmscyeYokeFront(ByVal ShoulderPt As Point2d, ByVal ArmscyeTop As Point2d,
                               ByVal UarmMid As Point2d, ByVal YokeDepth As Double)
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        DrawYokeFrontNeckline(YokeDepth) ' yokedepth should be close to 2-1/2"
        AddLineBP(gdpFNeckPt, ShoulderPt)
        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop) ' creates top arc
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        ' Style 4 makes a pointed edge that rises 2 units at half the armscye X. For example, with
        ' ArmscyeTop.X 6 and YokeDepth 3 the edge runs (0,3), then (3,1), then ArmscyeTop.
        Select Case udtStyle.YokeStyle
            Case 4
                dpP0.X = 0 : dpP0.Y = YokeDepth
                dpP1.X = ArmscyeTop.X / 2 : dpP1.Y = YokeDepth - 2
                AddLineBP(dpP0, dpP1)
                AddLineBP(dpP1, ArmscyeTop)
            Case 2
                ' The arc is listed from the armscye end toward centre front, so its bulge point
                ' (-0.25, YD) lies just past centre front.
                dpP0.X = 0 : dpP0.Y = YokeDepth : dpP1.X = -0.25 : dpP1.Y = YokeDepth
                AddArcBP(ArmscyeTop, dpP1, dpP0)
            Case Else
                dpP0.X = 0 : dpP0.Y = YokeDepth : AddLineBP(dpP0, ArmscyeTop)
        End Select
        ' The label here is tied to the armscye height (2 above ArmscyeTop.Y) rather than to the
        ' yoke depth.
        dpP0.X = -4 : dpP0.Y = ArmscyeTop.Y + 2
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If
        Select Case giGarmentType
            Case 5
                dpP0.X = 0 : dpP0.Y = 10
            Case Else
                dpP0.X = 0 : dpP0.Y = 5
        End Select
        SeparatePieces(131, dpP0)
    End Sub

    Friend Sub ArmscyeYokeBack(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d,
                               ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d, ByVal YokeDepth As Double)
        DrawYokeBackNeckline(YokeDepth)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop) ' creates top arc
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        Dim EdgePt As Point2d
        Select Case udtStyle.YokeStyle
            Case 4
                ' The style 4 back edge starts at centre back. Only the X of the midpoint between
                ' centre back and ArmscyeTop is used, and the point is dropped 2 below the yoke
                ' depth.
                EdgePt.X = -gdBodyWidth : EdgePt.Y = YokeDepth
                LocateMid(EdgePt, ArmscyeTop, P0)
                dpP0.X = EdgePt.X : dpP0.Y = YokeDepth
                dpP1.X = P0.X : dpP1.Y = YokeDepth - 2
                AddLineBP(dpP0, dpP1)
                AddLineBP(dpP1, ArmscyeTop)
            Case 2
                dpP0.X = -gdBodyWidth : dpP0.Y = YokeDepth
                dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = YokeDepth
                AddArcBP(dpP0, dpP1, ArmscyeTop)
            Case Else
                dpP0.X = -gdBodyWidth : dpP0.Y = YokeDepth : AddLineBP(dpP0, ArmscyeTop)
        End Select
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = ArmscyeTop.Y + 2
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If
        ' Only Y is overwritten below, so the X offset passed to SeparatePieces comes from
        ' GetSeparatePiecesBackOffset.
        GetSeparatePiecesBackOffset(dpP0)
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select
        SeparatePieces(132, dpP0)
    End Sub

    ' CHEST YOKE FRONT
    Friend Sub ChestYokeFront(ByVal ShoulderPt As Point2d, ByVal YokeSsPt As Point2d,
                              ByVal ArmscyeTop As Point2d, ByVal UarmMid As Point2d,
                              ByVal LArmMid As Point2d, ByVal FArmDepth As Point2d)
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        Dim yd As Double
        ' Styles 2 and 3 raise the neckline depth by FYokeDepth above the yoke side point. For
        ' example, YokeSsPt.Y 8 and FYokeDepth 1.5 give 6.5; other styles use YokeSsPt.Y directly.
        Select Case udtStyle.YokeStyle
            Case 2, 3
                yd = YokeSsPt.Y - udtSetting.FYokeDepth
            Case Else
                yd = YokeSsPt.Y
        End Select
        DrawYokeFrontNeckline(yd) ' yokedepth should be close to 2-1/2"
        DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
        ' three points
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop) ' creates top arc
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        ' LArmMid is passed ByVal, so the caller's value is replaced locally by a point 0.25 below
        ' ArmscyeTop, which sets the bend of the lower armhole arc.
        LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        ' The total front armhole length is the upper arc plus the lower arc, and the value is
        ' kept in globals for later use.
        gdFArmLength = gdFArmTop + gdFArmBot
        ' The filled rectangle marks the armscye top, where the two armhole arcs meet.
        FilledRectangleMarking(ArmscyeTop)
        ' Reviewed on 10-31-2016
        Select Case udtStyle.YokeStyle
            Case 3
                dpP0.X = 0 : dpP0.Y = YokeSsPt.Y - udtSetting.FYokeDepth
                AddLineBP(dpP0, YokeSsPt)
            Case 2
                dpP0.X = 0 : dpP0.Y = YokeSsPt.Y - udtSetting.FYokeDepth
                dpP1.X = -0.25 : dpP1.Y = YokeSsPt.Y - udtSetting.FYokeDepth
                AddArcBP(YokeSsPt, dpP1, dpP0)
            Case Else
                dpP0.X = 0 : dpP0.Y = YokeSsPt.Y : AddLineBP(dpP0, YokeSsPt)
        End Select
        ' The side edge from armhole depth to the yoke side point closes the piece whatever the
        ' style.
        AddLineBP(FArmDepth, YokeSsPt)
        dpP0.X = -4 : dpP0.Y = ArmscyeTop.Y
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If
        Select Case giGarmentType
            Case 5
                dpP0.X = 0 : dpP0.Y = 10
            Case Else
                dpP0.X = 0 : dpP0.Y = 5
        End Select
        SeparatePieces(131, dpP0)
    End Sub

    Friend Sub ChestYokeBack(ByRef BNeckPt As Point2d, ByRef ShoulderPt As Point2d, _
                             ByRef YokeSsPt As Point2d, ByRef BArmDepth As Point2d)
        Dim yd As Double
        Dim AHJY, HLJAY As Double
        Select Case udtStyle.YokeStyle
            Case 2, 3
                yd = YokeSsPt.Y - udtSetting.BYokeDepth
            Case Else
                yd = YokeSsPt.Y
        End Select
        ' GetHip fills both values, but only AHJY is used, as the negative X separation offset
        ' below.
        GetHip(AHJY, HLJAY)
        DrawYokeBackNeckline(yd)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        'Changes in 'CloseBackShoulder' and in 'DrawBackArmhole' need to coordinate
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth)
        ' This is the back side edge from armhole depth to the yoke side point; it matches the
        ' front side edge.
        AddLineBP(BArmDepth, YokeSsPt)
        Select Case udtStyle.YokeStyle
            Case 3
                dpP0.X = -gdBodyWidth : dpP0.Y = YokeSsPt.Y - udtSetting.BYokeDepth
                AddLineBP(dpP0, YokeSsPt)
            Case 2
                dpP0.X = -gdBodyWidth : dpP0.Y = YokeSsPt.Y - udtSetting.BYokeDepth
                dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = YokeSsPt.Y - udtSetting.BYokeDepth
                AddArcBP(dpP0, dpP1, YokeSsPt)
            Case Else
                dpP0.X = -gdBodyWidth : dpP0.Y = YokeSsPt.Y : AddLineBP(dpP0, YokeSsPt)
        End Select
        ' The back label sits 2 in from centre back and 2 beyond the yoke side point's Y.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = YokeSsPt.Y + 2
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If
        Select Case giGarmentType
            Case 5
                dpP0.X = -3 : dpP0.Y = 10
            Case Else
                ' For non-type-5 garments the back piece is shifted by -AHJY taken from GetHip.
                dpP0.X = -AHJY : dpP0.Y = 5
        End Select
        SeparatePieces(132, dpP0)
    End Sub

    ' SHOULDER YOKE FRONT
    Friend Sub ShoulderYokeFront(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal YokeDepth As Double)
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        DrawYokeFrontNeckline(YokeDepth)
        AddLineBP(NeckPt, ShoulderPt)
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
        ' Reviewed on 10-31-2016
        Select Case udtStyle.YokeStyle
            Case 4
                dpP0.X = 0 : dpP0.Y = YokeDepth
                ' The style 4 point sits at half the shoulder X and 2 above the yoke depth, and
                ' the edge ends at ShoulderPt instead of the armscye.
                dpP1.X = ShoulderPt.X / 2 : dpP1.Y = YokeDepth - 2
                AddLineBP(dpP0, dpP1)
                AddLineBP(dpP1, ShoulderPt)
            Case 2
                dpP0.X = 0 : dpP0.Y = YokeDepth : dpP1.X = -0.25 : dpP1.Y = YokeDepth
                ' The edge arcs from the shoulder through (-0.25, YD) to centre front at the yoke
                ' depth.
                AddArcBP(ShoulderPt, dpP1, dpP0) ' dart at this point will match armsie dart
            Case Else
                dpP0.X = 0 : dpP0.Y = YokeDepth : AddLineBP(dpP0, ShoulderPt)
        End Select
        dpP0.X = -4 : dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If
        Select Case giGarmentType
            Case 5
                dpP0.X = 0 : dpP0.Y = 10
            Case Else
                ' The shoulder yoke uses a Y offset of 4 instead of 5 for non-type-5 garments.
                dpP0.X = 0 : dpP0.Y = 4
        End Select
        SeparatePieces(131, dpP0)
    End Sub

    Friend Sub ShoulderYokeBack(ByVal BNeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal YokeDepth As Double)
        ' The back shoulder yoke has no armhole arc, so its lower edge ends at ShoulderPt.
        DrawYokeBackNeckline(YokeDepth)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = -gdBodyWidth : dpP0.Y = YokeDepth
                dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = YokeDepth
                AddArcBP(dpP0, dpP1, ShoulderPt)
            Case Else
                dpP0.X = -gdBodyWidth : dpP0.Y = YokeDepth : AddLineBP(dpP0, ShoulderPt)
        End Select
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = ShoulderPt.Y
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If
        Select Case giGarmentType
            Case 5
                ' Type 5 uses a fixed X of -3, while other types use gdBackXOffset.
                dpP0.X = -3 : dpP0.Y = 10
            Case Else
                dpP0.X = gdBackXOffset : dpP0.Y = 4
        End Select
        SeparatePieces(132, dpP0)
    End Sub

    Friend Sub TuxedoYokeFront(ByVal NeckPt As Point2d, ByVal MidShlth As Point2d, ByVal YokeDepth As Double)
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        DrawYokeFrontNeckline(YokeDepth) ' yokedepth should be close to 2-1/2"
        ' The front shoulder line stops at MidShlth, so the tuxedo yoke covers only the inner half
        ' of the shoulder.
        AddLineBP(NeckPt, MidShlth)
        Select Case udtStyle.YokeStyle
            Case 2
                ' Style 2 builds a corner 1 unit right of MidShlth at the yoke depth. LegLength is
                ' that corner's distance to centre front: for example, with MidShlth.X 5, dpP0 is
                ' (6, YD) and LegLength is 6.
                dpP0.X = MidShlth.X + 1 : dpP0.Y = YokeDepth : dpP1.X = 0 : dpP1.Y = YokeDepth
                LegLength = LINELENGTH(dpP0, dpP1)
                ' Locate derives P0 from the corner, MidShlth and LegLength. The line P0 to
                ' MidShlth and the arc from centre front through (-0.25, YD) to P0 form the lower
                ' edge.
                Locate(dpP0, MidShlth, LegLength, P0)
                AddLineBP(P0, MidShlth)
                dpP2.X = -0.25 : dpP2.Y = YokeDepth
                AddArcBP(dpP1, dpP2, P0)
            Case 3 '5-17-2014
                ' Style 3 runs straight from centre front at the yoke depth up to MidShlth, with
                ' no corner.
                dpP0.X = 0 : dpP0.Y = YokeDepth : AddLineBP(dpP0, MidShlth)
            Case Else
                ' The default style makes a square corner 1 unit outside MidShlth at the yoke
                ' depth, then runs horizontally to centre front.
                dpP0.X = MidShlth.X + 1 : dpP0.Y = YokeDepth : AddLineBP(dpP0, MidShlth)
                dpP1.X = 0 : dpP1.Y = YokeDepth : AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = -4 : dpP0.Y = MidShlth.Y - 1
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If
        Select Case giGarmentType
            Case 5
                ' The tuxedo front is separated with X 4, unlike the 0 used by the other front
                ' yokes.
                dpP0.X = 4 : dpP0.Y = 10
            Case Else
                dpP0.X = 4 : dpP0.Y = 4
        End Select
        SeparatePieces(131, dpP0)
    End Sub

End Module
