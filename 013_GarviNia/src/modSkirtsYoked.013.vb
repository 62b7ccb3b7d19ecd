' 013's collection skirts call the yoke seams with the layer and colour of the piece they draw
' (SkirtYokeFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)): 005's routine with those in place
' of its fixed yoke layer.
Partial Module modSkirtsYoked

  Friend Sub SkirtYokeFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As Color)

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, colLayerColor)

    '   End of hip seam in line with front body waist point

    If udtStyle.LWaist = 5 Then ' Fold over elastic
      ' CfWaistPt is ByRef, so this raise also moves the caller's module-level point: 2.5 for
      ' fold-over elastic, or the waistband width for an elastic waistband. Each call raises it
      ' again. The caller's hemline was already placed from the lower waist.
      CfWaistPt.Y = CfWaistPt.Y + 2.5
    ElseIf udtStyle.LWaist = 11 Then  ' Elastic Waistband
      CfWaistPt.Y = CfWaistPt.Y + udtSetting.WaistbandWidth
    End If
    ' This replaces the FCwd set by the dimension routine with a chest-based value, and callers
    ' use it afterwards for the waist arc midpoint. Example: chest 36 plus ease 2 gives 38 / 4 / 3
    ' = 3.1667.
    FCwd = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 / 3
    Dim ExtFront As Double
    Dim SeamFront As Double

    Select Case giGarmentType
      Case 3  ' dress
        ' For dresses the upper closure is copied into LClosure on the shared style record, so
        ' every later piece that reads LClosure sees it.
        udtStyle.LClosure = udtStyle.UClosure
    End Select
    GetExtensions(ExtFront, SeamFront)

    Dim P1, P2 As Point2d

    Select Case udtStyle.LClosure
      Case 1, 2, 7, 13  ' CF closure
        DrawCF(CfWaistPt, CfHem)
        P2.X = ExtFront
        P2.Y = CfHem.Y
        AddLineBP(CfHem, P2)

        P1.X = ExtFront
        P1.Y = CfHem.Y
        P2.X = ExtFront
        P2.Y = CfWaistPt.Y
        AddLineBP(P1, P2)
        P1.X = ExtFront
        P1.Y = CfWaistPt.Y
        AddLineBP(CfWaistPt, P1)

      Case 3, 9, 10
        AddLineBP(CfHem, CfWaistPt)
      Case Else ' (could be pull over or elastic with drawstring)
        ' Other closures treat CF as a fold. The line is marked as a mirror line, and with an
        ' allowance the fold extends SeamAll above the waist and the hem allowance is drawn below.
        DrawCF(CfHem, CfWaistPt)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        If udtSetting.SeamAll > 0 Then
          P1.X = 0
          P1.Y = CfWaistPt.Y + udtSetting.SeamAll
          DrawCF(P1, CfWaistPt)

          P2.X = 0
          P2.Y = CfHem.Y - udtSetting.SeamAll
          DrawHemlineSeam(CfHem, P2)
        End If

    End Select

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, colLayerColor)

  End Sub

  Friend Sub SkirtYokeBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As Color)

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, colLayerColor)

    Dim ExtBack, SeamBack As Double
    GetExtensions(SeamBack, ExtBack)

    Dim P1, P2 As Point2d
    Select Case giGarmentType
      Case 3  ' dress

        Select Case udtStyle.BClosure
          Case 1 'Pullon
            P1.X = -gdBodyWidth
            P1.Y = CbHem.Y
            P2.X = -gdBodyWidth
            P2.Y = CbWaistPt.Y
            AddLineBP(P1, P2)
          ' A CB zipper gets a seam at CB plus a line SeamBack beyond it, joined to it at the
          ' waist and hem.
          Case 3 ' CB Zipper
            P1.X = -gdBodyWidth
            P1.Y = CbHem.Y
            P2.X = -gdBodyWidth
            P2.Y = CbWaistPt.Y
            DrawCF(CbWaistPt, CbHem)

            P1.X = -(gdBodyWidth + SeamBack)
            P1.Y = CbHem.Y
            P2.X = -(gdBodyWidth + SeamBack)
            P2.Y = CbWaistPt.Y
            AddLineBP(P1, P2)

            P2.X = -(gdBodyWidth + SeamBack)
            P2.Y = CbWaistPt.Y
            AddLineBP(CbWaistPt, P2)
            P2.X = -(gdBodyWidth + SeamBack)
            P2.Y = CbHem.Y
            AddLineBP(CbHem, P2)

          Case Else
            P1.X = -gdBodyWidth
            P1.Y = CbHem.Y - udtSetting.SeamAll
            P2.X = -gdBodyWidth
            P2.Y = CbWaistPt.Y + udtSetting.SeamAll
            ' A fold at CB, drawn SeamAll past the waist and hem and marked as a mirror line.
            DrawCB(P1, P2)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        End Select
      Case 8, 18  ' skirt (18: the Deco Skirts collection)
        Select Case udtStyle.LClosure
          Case 4    'CB Zipper
            AddLineBP(CbWaistPt, CbHem)
          Case Else
            P1.X = -gdBodyWidth
            P1.Y = CbHem.Y - udtSetting.SeamAll
            P2.X = -gdBodyWidth
            P2.Y = CbWaistPt.Y + udtSetting.SeamAll
            DrawCB(P1, P2)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        End Select
    End Select


    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, colLayerColor)

  End Sub

  ' 013's deco skirts and waistline facings pass the side hip point in (005's routines read their
  ' own module's FSideHip/BSideHip): the same yoke hemline from the given point.
  Friend Sub GetSkirtYokeFrontHemline(ByRef CfWaistPt As Point2d, ByVal FSideHip As Point2d, ByRef CfHem As Point2d, ByRef FSideHem As Point2d)
    CfHem.X = 0
    CfHem.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CfDrop)
    If CfHem.Y > CfWaistPt.Y Then CfHem.Y = CfWaistPt.Y - 1 / 2
    FSideHem.X = FSideHip.X
    FSideHem.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CfDrop)
  End Sub

  Friend Sub GetSkirtYokeBackHemline(ByRef CbWaistPt As Point2d, ByVal BSideHip As Point2d, ByRef CbHem As Point2d, ByRef BSideHem As Point2d)
    CbHem.X = -gdBodyWidth
    CbHem.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CbDrop)
    If CbHem.Y > CbWaistPt.Y Then CbHem.Y = CbWaistPt.Y - 1 / 2
    BSideHem.X = BSideHip.X
    BSideHem.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CbDrop)
  End Sub

  ' The yoke's side seam from the side waist down to the yoke line, as DartedSkirtYokeFront and
  ' DartedSkirtYokeBack draw it: above the dart point or at/above the hip line the seam ends at the
  ' yoke line (curved for waist fits 1 and 2), a yoke below the hip curves to the hip and drops
  ' straight. SsYokePt comes back on the yoke line.
  Friend Sub DrawYokeSideseamFront(ByVal CfWaistPt As Point2d, ByVal CfYokePt As Point2d, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, ByRef SsYokePt As Point2d, ByVal DartPt1 As Point2d)
    Dim dpP1 As Point2d
    If SsYokePt.Y >= CfWaistPt.Y - udtSetting.HipDepth Or SsYokePt.Y > DartPt1.Y Then
      SsYokePt.Y = CfYokePt.Y
      If (udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2) And FSideWaist.X > SsYokePt.X And Math.Abs(SsYokePt.X - FSideWaist.X) >= 0.1 Then
        dpP1.X = SsYokePt.X
        dpP1.Y = SsYokePt.Y + 0.25
        AddArcBP(FSideWaist, dpP1, SsYokePt)
      Else
        AddLineBP(FSideWaist, SsYokePt)
      End If
      FilledRectangleMarking(SsYokePt)
    Else
      SsYokePt.Y = CfYokePt.Y
      dpP1.X = FSideHip.X
      dpP1.Y = FSideHip.Y + 0.25
      If (udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2) And FSideWaist.X > SsYokePt.X And Math.Abs(SsYokePt.X - FSideWaist.X) >= 0.1 Then
        AddArcBP(FSideWaist, dpP1, FSideHip)
      Else
        AddLineBP(FSideWaist, FSideHip)
      End If
      AddLineBP(FSideHip, SsYokePt)
      FilledRectangleMarking(FSideHip)
    End If
  End Sub

  Friend Sub DrawYokeSideseamBack(ByVal CbWaistPt As Point2d, ByVal CbYokePt As Point2d, ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d, ByRef SsYokePt As Point2d, ByVal DartPt1 As Point2d)
    Dim dpP1 As Point2d
    If SsYokePt.Y >= CbWaistPt.Y - udtSetting.HipDepth Or SsYokePt.Y > DartPt1.Y Then
      SsYokePt.Y = CbYokePt.Y
      If (udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2) And BSideWaist.X < SsYokePt.X And Math.Abs(SsYokePt.X - BSideWaist.X) >= 0.1 Then
        dpP1.X = SsYokePt.X
        dpP1.Y = SsYokePt.Y + 0.25
        AddArcBP(BSideWaist, dpP1, SsYokePt)
      Else
        AddLineBP(BSideWaist, SsYokePt)
      End If
      FilledRectangleMarking(SsYokePt)
    Else
      SsYokePt.Y = CbYokePt.Y
      dpP1.X = BSideHip.X
      dpP1.Y = BSideHip.Y + 0.25
      If (udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2) And BSideWaist.X < dpP1.X Then
        AddArcBP(BSideWaist, dpP1, BSideHip)
      Else
        AddLineBP(BSideWaist, BSideHip)
      End If
      AddLineBP(BSideHip, SsYokePt)
      FilledRectangleMarking(BSideHip)
    End If
  End Sub

End Module
