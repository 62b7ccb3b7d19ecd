''' <summary>
''' Draws the yoke pieces of skirt and dress skirt patterns into the active CAD drawing: layers 131
''' and 132 hold the yoke front and back, 108 and 112 the straight yoke skirt front and back, and
''' 133 and 134 the gored side panels. Each routine fills the shared module-level points from
''' GetSkirtDimensions or GetDressSkirtDimensions, reshapes them, draws outlines, seam lines, labels
''' and markings, then offsets its layers with SeparatePieces. Every yoke front routine except the
''' straight skirt front ends by calling a back routine, which refetches dimensions but still sees
''' module fields such as DartPt1 and CbHem and any udtSetting or udtStyle values that earlier
''' routines changed. SkirtYokeFrontSeams and SkirtYokeBackSeams draw the centre lines and closure
''' extensions, and the front one can move the waist point it receives by reference.
''' </summary>
Module modSkirtsYoked

  ''' <summary>
  ''' Receives the success flag from gActiveCAD.Last, so the last-drawn entity is tagged as a mirror
  ''' line only when its handle was obtained.
  ''' </summary>
  Private bReturnVal As Boolean
  ''' <summary>
  ''' Scratch points used as arc middle points, label positions and temporary line ends; each
  ''' routine assigns them before reading them.
  ''' </summary>
  Private dpP0 As Point2d
  Private dpP1 As Point2d
  ''' <summary>
  ''' Middle points of the rotated side seam arcs in the dartless and chevron yokes, first placed
  ''' 0.25 above the side hem and then rotated with it.
  ''' </summary>
  Private FMidHip As Point2d
  Private BMidHip As Point2d
  ''' <summary>
  ''' Centre front and centre back ends of the yoke lower edge; DartedSkirtElasticYokeBack reads
  ''' CbHem without assigning it, so there it holds whatever the last routine stored.
  ''' </summary>
  Private CfHem As Point2d
  Private CbHem As Point2d
  Private FDart As Double
  Private BDart As Double
  ''' <summary>
  ''' Waist, side and hip reference points; the dimension getters overwrite them, and several
  ''' routines then move them (side waist squared to the hip X, hip lifted to the yoke hem, points
  ''' rotated about a dart apex).
  ''' </summary>
  Private CfWaistPt As Point2d
  Private CbWaistPt As Point2d
  Private FSideWaist As Point2d
  Private BSideWaist As Point2d
  Private FSideHip As Point2d
  Private BSideHip As Point2d
  ''' <summary>
  ''' FCwd sets the X of the front waist arc's middle point and is recomputed from chest
  ''' measurements by SkirtYokeFrontSeams; BCwd does the same for the back waist arc, measured from
  ''' CbWaistPt.
  ''' </summary>
  Private FCwd As Double
  Private BCwd As Double
  ''' <summary>
  ''' Side ends of the lower edge; in the darted routines their Y decides which of the four side
  ''' seam branches runs.
  ''' </summary>
  Private FSideHem As Point2d
  Private BSideHem As Point2d
  ''' <summary>
  ''' Angle between the dart legs at the apex; points are rotated by -dAngle about the apex to close
  ''' the dart in the dartless and chevron yokes.
  ''' </summary>
  Private dAngle As Double
  ''' <summary>
  ''' Distance from the dart apex to the point being rotated, passed to LinePt so the moved point
  ''' keeps that distance.
  ''' </summary>
  Private LegLength As Double
  ''' <summary>
  ''' Centre front point at the yoke depth, where the lower skirt front's centre seam starts.
  ''' </summary>
  Private P0 As Point2d
  Private FWaist As Double
  Private BWaist As Double

  ''' <summary>
  ''' Dart leg ends and apexes; DartPt1 is also read by the darted routines' side seam tests, so a
  ''' value left by an earlier routine in this module changes which branch runs.
  ''' </summary>
  Private LDart1 As Point2d
  Private DartPt1 As Point2d
  Private RDart1 As Point2d
  Private RDart2 As Point2d
  Private LDart2 As Point2d
  Private DartPt2 As Point2d

#Region "Straight Skirt Yoke"
  ''' <summary>
  ''' Draws the lower front skirt below a straight yoke on layer 108: yoke seam, side curve to the
  ''' hip, side seam and hemline, then optional kick pleat, seam allowances and label.
  ''' </summary>
  Friend Sub StraightDartedYokeSkirtFront()

    Try
      gActiveCAD.SetLayer(-1, 108)
      gActiveCAD.SetColor(-1, colLFront)

      ' Refreshes every shared waist, side and hip point, because earlier routines may have moved
      ' them.
      GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

      Dim LYokeDepth As Double
      ' Keeps the yoke seam above the hip line, e.g. HipDepth 8 with LYokeDepth 9 gives 7, while
      ' LYokeDepth 5 stays 5.
      If udtSetting.LYokeDepth >= udtSetting.HipDepth Then LYokeDepth = udtSetting.HipDepth - 1 Else LYokeDepth = udtSetting.LYokeDepth

      ' P0 and CfHem bracket the centre front from the yoke line down to the origin, so this
      ' piece's hem lies on Y = 0.
      P0.X = CfWaistPt.X
      P0.Y = CfWaistPt.Y - LYokeDepth

      CfHem.X = 0
      CfHem.Y = 0

      SkirtFrontSeams(P0, CfHem)

      ' dpP1, 0.25 above the hip point, is the middle point of the waist-to-hip side curve, both
      ' for LocatePtArc here and for the arc drawn below.
      dpP1.X = FSideHip.X
      dpP1.Y = FSideHip.Y + 0.25
      ' Whatever point LocatePtArc returns on the side curve for this depth, its Y is then forced
      ' onto the yoke line so the yoke seam drawn next is horizontal.
      LocatePtArc(FSideWaist, dpP1, FSideHip, LYokeDepth, FSideWaist)
      FSideWaist.Y = CfWaistPt.Y - LYokeDepth

      dpP0.X = CfWaistPt.X
      dpP0.Y = CfWaistPt.Y - LYokeDepth
      AddLineBP(dpP0, FSideWaist)

      ' Length of the yoke seam on the skirt, stored globally for other pattern pieces to match.
      gdFYokeLength = LINELENGTH(dpP0, FSideWaist)

      dpP1.X = FSideHip.X
      dpP1.Y = FSideHip.Y + 0.25
      ' Side curve from the yoke seam down to the hip, reusing the same middle point so it follows
      ' the curve LocatePtArc searched.
      AddArcBP(FSideWaist, dpP1, FSideHip)

      FilledRectangleMarking(FSideHip)

      ' Hemline sweep 3 pegs the hem: +1 moves the side hem toward centre front, because this
      ' piece lies between the side at smaller X and the centre front at X = 0.
      If udtStyle.HemlineSweep = 3 Then FSideHem.X = FSideHip.X + 1 Else FSideHem.X = FSideHip.X
      FSideHem.Y = 0

      ' A side-seam box pleat replaces the plain side seam from hip to hem.
      If udtStyle.SsBoxPleat Then
        DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
      Else
        AddLineBP(FSideHip, FSideHem)
      End If

      ' Any positive hemline treatment gets a plain straight hem; 0 lets DrawHemline shape it.
      If udtStyle.HemlineTreatment > 0 Then
        AddLineBP(FSideHem, CfHem)
      Else
        DrawHemline(FSideHem, CfHem)
      End If
      ' The stored hem length includes gdFHemlineExt, which other routines add to it.
      gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

      If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

      ' Seam allowances only exist when SeamAll is positive; with no hemline treatment a straight
      ' hem allowance line is drawn before AddSeams.
      If udtSetting.SeamAll > 0 Then
        If udtStyleText.HemlineTreatment = "None" Then DrawStraightFrontHemline(FSideHem)
        AddSeams(108, colLFront, True)
      End If

      ' Label sits at X = -6, 4 below the hip line, inside the front piece.
      dpP0.X = -6
      dpP0.Y = FSideHip.Y - 4
      gsPieceName = "Skirt Front"
      DrawStyleText(dpP0, 108)


    Catch ex As Exception
      ' Reports the failing routine's name, so errors are not raised further.
      Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Back counterpart of the straight yoke skirt, on layer 112; it has no error handler, so
  ''' exceptions reach the caller. After outline, hem, seams and kick pleat it separates the pieces
  ''' and, except for asymmetrical styles, adds the waistline facing.
  ''' </summary>
  Friend Sub StraightDartedYokeSkirtBack()

    gActiveCAD.SetLayer(-1, 112)
    gActiveCAD.SetColor(-1, colLBack)

    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

    Dim LYokeDepth As Double

    ' Asymmetrical styles put the yoke halfway between the CF drop and the hip line without
    ' clamping, e.g. HipDepth 8 and CfDrop 2 give 3.
    If udtStyleText.LStyle = "Asymmetrical" Then
      LYokeDepth = (udtSetting.HipDepth - udtSetting.CfDrop) / 2
    Else
      If udtSetting.LYokeDepth >= udtSetting.HipDepth Then LYokeDepth = udtSetting.HipDepth - 1 Else LYokeDepth = udtSetting.LYokeDepth
    End If

    dpP1.X = BSideHip.X
    dpP1.Y = BSideHip.Y + 0.25
    ' Same method as the front: take the side curve point for the depth, then force it onto the
    ' horizontal yoke line.
    LocatePtArc(BSideWaist, dpP1, BSideHip, LYokeDepth, BSideWaist)
    BSideWaist.Y = CbWaistPt.Y - LYokeDepth

    Dim P1 As Point2d

    P1.X = CbWaistPt.X
    P1.Y = CbWaistPt.Y - LYokeDepth
    ' CbHem and BSideHem must be filled by CalcBackSkirtHemline before SkirtBackSeams draws the
    ' centre back down to CbHem.
    CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
    SkirtBackSeams(P1, CbHem)

    AddLineBP(P1, BSideWaist)

    ' Back yoke seam length, stored globally like gdFYokeLength.
    gdBYokeLength = LINELENGTH(P1, BSideWaist)

    dpP1.X = BSideHip.X
    dpP1.Y = BSideHip.Y + 0.25
    AddArcBP(BSideWaist, dpP1, BSideHip)


    ' Sweep 3 moves the back side hem 1 toward centre back, which lies at smaller X than the side.
    If udtStyle.HemlineSweep = 3 Then BSideHem.X = BSideHip.X - 1 Else BSideHem.X = BSideHip.X
    BSideHem.Y = 0

    If udtStyle.SsBoxPleat Then
      DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
    Else
      AddLineBP(BSideHip, BSideHem)
    End If

    FilledRectangleMarking(BSideHip)

    If udtStyle.HemlineTreatment > 0 Then
      AddLineBP(BSideHem, CbHem)
    Else
      DrawHemline(BSideHem, CbHem)
    End If
    ' Stored back hem length includes gdBHemlineExt.
    gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

    If udtSetting.SeamAll > 0 Then
      If udtStyleText.HemlineTreatment = "None" Then DrawStraightBackHemline(BSideHem)
      AddSeams(112, colLBack, True)
    End If

    ' The back kick pleat needs no hemline treatment and a pleat selected; dresses also need back
    ' closure 1, skirts lower closure 4.
    Select Case giGarmentType
      Case 3  ' dress
        If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0)
      Case Else
        If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0)
    End Select

    ' Label 2 inside centre back, e.g. gdBodyWidth 20 puts it at X = -18.
    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = BSideHip.Y - 4
    gsPieceName = "Skirt Back"
    DrawText(dpP0, 112)

    ' The X offset comes from GetSeparatePiecesBackOffset and is applied to layer 112.
    GetSeparatePiecesBackOffset(dpP0)
    SeparatePieces(112, dpP0)

    ' The facing gets the clamped yoke depth; asymmetrical styles get none.
    If udtStyleText.LStyle <> "Asymmetrical" Then YokeWaistlineFacing(LYokeDepth)

  End Sub
#End Region

#Region "Darted Skirt Yoke"
  ''' <summary>
  ''' Darted yoke front on layer 131: takes dress or skirt dimensions, draws centre front seams and
  ''' the waist (darts, elastic darts or a plain arc), then picks one of four side seam shapes from
  ''' where the side hem lies relative to the dart apex and hip line. Draws the lower edge, seams
  ''' and label, offsets the layer and calls DartedSkirtYokeBack inside the same error handler.
  ''' </summary>
  Friend Sub DartedSkirtYokeFront()

    Try

      gActiveCAD.SetLayer(-1, 131)
      gActiveCAD.SetColor(-1, colYFront)

      ' Only dress (3) and skirt (8) refetch dimensions; any other garment type keeps the points
      ' left by earlier routines.
      Select Case giGarmentType
        Case 3  ' Dress
          GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)

        Case 8  ' skirt

          GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      End Select

      ' The hemline must exist before the seams, which draw from CfWaistPt to CfHem;
      ' SkirtYokeFrontSeams may also raise CfWaistPt and reset FCwd, which the waist arc below
      ' then uses.
      GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
      SkirtYokeFrontSeams(CfWaistPt, CfHem)

      ' Front waist code 7 draws a dartless arc and 4 counts as darted, while the back routine
      ' treats 4 as the arc and 7 as darted.
      Select Case udtStyle.LWaist
        Case 8  'elastic
          DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        Case 1, 2, 4, 5, 6, 11  ' Darts 
          ' Dart counts other than 1, 2 or 3 draw no darts.
          If udtStyle.NumFWaistDarts = 1 Then
            DrawOneFrontSkirtDart()
          ElseIf udtStyle.NumFWaistDarts = 2 Then
            DrawTwoFrontSkirtDarts()
          ElseIf udtStyle.NumFWaistDarts = 3 Then
            DrawThreeFrontSkirtDarts()
          End If
        Case 7
          ' The waist arc's middle point lies FCwd from centre front and 0.01 below the waist,
          ' giving a very shallow curve whose length becomes gdFWaistLength.
          dpP0.X = -FCwd
          dpP0.Y = CfWaistPt.Y - 0.01
          AddArcBP(CfWaistPt, dpP0, FSideWaist)
          gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)
      End Select

      ' Side hem above the dart apex: the hem is dropped to the CF hem level so the side seam runs
      ' the full yoke depth.
      If FSideHem.Y > DartPt1.Y Then
        FSideHem.Y = CfHem.Y
        ' Only waist fits 1 and 2 can curve the side seam; any other fit gets a straight line.
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
          ' A straight line is used when the waist side is further out than the hem side or within
          ' 0.1 of it; otherwise the seam bulges over the hip as an arc through a point 0.25 above
          ' the hem.
          If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHem)
          ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHem)
          Else
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHem)
          End If
        Else
          AddLineBP(FSideWaist, FSideHem)
        End If
        ' Marks the end of the side seam at the hem.
        FilledRectangleMarking(FSideHem)

      ElseIf FSideHem.Y = CfWaistPt.Y - udtSetting.HipDepth Then
        FSideHem.Y = CfHem.Y
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
          If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHem)
          ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHem)
          Else
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHem)
          End If
        Else
          AddLineBP(FSideWaist, FSideHem)
        End If
        FilledRectangleMarking(FSideHem)

      ElseIf FSideHem.Y > CfWaistPt.Y - udtSetting.HipDepth Then
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
          If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHem)
          ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHem)
          Else
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHem)
          End If
        Else
          AddLineBP(FSideWaist, FSideHem)
        End If
        FilledRectangleMarking(FSideHem)

      Else
        FSideHem.Y = CfHem.Y
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
          ' The curve test still compares the waist side with the hem side X, even though the
          ' curve ends at the hip point.
          If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHip)
          ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHip)
          Else
            AddArcBP(FSideWaist, dpP1, FSideHip)
          End If
        Else
          AddLineBP(FSideWaist, FSideHip)
        End If
        AddLineBP(FSideHip, FSideHem)
        FilledRectangleMarking(FSideHip)
      End If
      ' Lower edge of the yoke from centre front to side.
      AddLineBP(CfHem, FSideHem)


      If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

      dpP0.X = -4
      dpP0.Y = CfWaistPt.Y - 2
      gsPieceName = "Yoke Front"
      DrawStyleText(dpP0, 131)

      ' Front yoke is offset by (0, 4); the back routine then draws inside this Try, so its errors
      ' are reported under this method's name.
      dpP0.X = 0
      dpP0.Y = 4
      SeparatePieces(131, dpP0)
      DartedSkirtYokeBack()
    Catch ex As Exception
      Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Darted yoke back on layer 132, mirroring DartedSkirtYokeFront with the X comparisons reversed
  ''' because the back lies between centre back at smaller X and the side.
  ''' </summary>
  Friend Sub DartedSkirtYokeBack()

    gActiveCAD.SetLayer(-1, 132)
    gActiveCAD.SetColor(-1, colYBack)

    Select Case giGarmentType
      Case 3  ' dress
        GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
      Case 8  ' skirt
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
    End Select

    ' Back hemline first, then the centre back seams that end at CbHem.
    GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
    SkirtYokeBackSeams(CbWaistPt, CbHem)

    Select Case udtStyle.LWaist
      Case 8 ' Elastic
        DrawElasticBackSkirtDarts(BSideWaist)
      Case 1, 2, 5, 6, 7, 11 ' Darts 
        Select Case udtStyle.NumBWaistDarts
          Case 1
            DrawOneBackSkirtDart()
          Case 2
            DrawTwoBackSkirtDarts()
          Case 3
            DrawThreeBackSkirtDarts()
        End Select
      Case 4
        ' Arc middle point BCwd from centre back toward the side, 0.01 below the waist.
        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y - 0.01
        AddArcBP(CbWaistPt, dpP0, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)
    End Select

    If BSideHem.Y > DartPt1.Y Then
      BSideHem.Y = CbHem.Y
      If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
        ' Straight when the waist side sits beyond the hem side in +X or within 0.1 of it;
        ' otherwise an arc through a point 0.25 above the hem.
        If BSideWaist.X > BSideHem.X Then
          AddLineBP(BSideWaist, BSideHem)
        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
          AddLineBP(BSideWaist, BSideHem)
        Else
          dpP1.X = BSideHem.X
          dpP1.Y = BSideHem.Y + 0.25
          AddArcBP(BSideWaist, dpP1, BSideHem)
        End If
      Else
        AddLineBP(BSideWaist, BSideHem)
      End If
      FilledRectangleMarking(BSideHem)
    ElseIf BSideHem.Y = CbWaistPt.Y - udtSetting.HipDepth Then
      BSideHem.Y = CbHem.Y
      If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
        If BSideWaist.X > BSideHem.X Then
          AddLineBP(BSideWaist, BSideHem)
        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
          AddLineBP(BSideWaist, BSideHem)
        Else
          dpP1.X = BSideHem.X
          dpP1.Y = BSideHem.Y + 0.25
          AddArcBP(BSideWaist, dpP1, BSideHem)
        End If
      Else
        AddLineBP(BSideWaist, BSideHem)
      End If
      FilledRectangleMarking(BSideHem)
    ElseIf BSideHem.Y > CbWaistPt.Y - udtSetting.HipDepth Then
      BSideHem.Y = CbHem.Y
      If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
        If BSideWaist.X > BSideHem.X Then
          AddLineBP(BSideWaist, BSideHem)
        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
          AddLineBP(BSideWaist, BSideHem)
        Else
          dpP1.X = BSideHem.X
          dpP1.Y = BSideHem.Y + 0.25
          AddArcBP(BSideWaist, dpP1, BSideHem)
        End If
      Else
        AddLineBP(BSideWaist, BSideHem)
      End If
      FilledRectangleMarking(BSideHem)
    Else
      BSideHem.Y = CbHem.Y
      dpP1.X = BSideHip.X
      dpP1.Y = BSideHip.Y + 0.25
      If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
        ' Here the curve test uses the hip X held in dpP1, not the hem X.
        If BSideWaist.X > dpP1.X Then
          AddLineBP(BSideWaist, BSideHip)
        Else
          AddArcBP(BSideWaist, dpP1, BSideHip)
        End If
      Else
        AddLineBP(BSideWaist, BSideHip)
      End If
      AddLineBP(BSideHip, BSideHem)
      FilledRectangleMarking(BSideHip)
    End If

    ' Lower edge from centre back to side.
    AddLineBP(CbHem, BSideHem)

    If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = CbWaistPt.Y - 2
    gsPieceName = "Yoke Back"
    DrawText(dpP0, 132)

    ' X offset from GetSeparatePiecesBackOffset, Y replaced with 4 to match the front yoke.
    GetSeparatePiecesBackOffset(dpP0)
    dpP0.Y = 4
    SeparatePieces(132, dpP0)

  End Sub

  ''' <summary>
  ''' Dress-only darted yoke front: always takes dress dimensions, draws the dress waist darts plus
  ''' a straight waist line, then uses the same four-way side seam choice as DartedSkirtYokeFront
  ''' before calling DressDartedSkirtYokeBack.
  ''' </summary>
  Friend Sub DressDartedSkirtYokeFront()

    Try

      gActiveCAD.SetLayer(-1, 131)
      gActiveCAD.SetColor(-1, colYFront)
      GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
      GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
      SkirtYokeFrontSeams(CfWaistPt, CfHem)
      DressFrontWaistDarts()

      ' Straight waist line from centre front to side, drawn in addition to whatever
      ' DressFrontWaistDarts draws.
      AddLineBP(CfWaistPt, FSideWaist)

      ' Same branches as DartedSkirtYokeFront: above the dart apex, exactly at the hip line, above
      ' the hip line, or below it via the hip point.
      If FSideHem.Y > DartPt1.Y Then
        FSideHem.Y = CfHem.Y
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
          If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHem)
          ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHem)
          Else
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHem)
          End If
        Else
          AddLineBP(FSideWaist, FSideHem)
        End If
        FilledRectangleMarking(FSideHem)

      ElseIf FSideHem.Y = CfWaistPt.Y - udtSetting.HipDepth Then
        FSideHem.Y = CfHem.Y
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
          If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHem)
          ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHem)
          Else
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHem)
          End If
        Else
          AddLineBP(FSideWaist, FSideHem)
        End If
        FilledRectangleMarking(FSideHem)

      ElseIf FSideHem.Y > CfWaistPt.Y - udtSetting.HipDepth Then
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
          If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHem)
          ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHem)
          Else
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHem)
          End If
        Else
          AddLineBP(FSideWaist, FSideHem)
        End If
        FilledRectangleMarking(FSideHem)

      Else
        FSideHem.Y = CfHem.Y
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
          If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHip)
          ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHip)
          Else
            AddArcBP(FSideWaist, dpP1, FSideHip)
          End If

        Else
          AddLineBP(FSideWaist, FSideHip)
        End If
        AddLineBP(FSideHip, FSideHem)
        FilledRectangleMarking(FSideHip)
      End If
      AddLineBP(CfHem, FSideHem)

      If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)


      dpP0.X = -4
      dpP0.Y = CfWaistPt.Y - 2
      gsPieceName = "Yoke Front"
      DrawStyleText(dpP0, 131)
      dpP0.X = 0
      dpP0.Y = 4
      SeparatePieces(131, dpP0)
      ' Back piece drawn inside this Try.
      DressDartedSkirtYokeBack()

    Catch ex As Exception
      Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Dress-only darted yoke back, mirroring DartedSkirtYokeBack with DressBackWaistDarts and a
  ''' straight waist line.
  ''' </summary>
  Friend Sub DressDartedSkirtYokeBack()

    gActiveCAD.SetLayer(-1, 132)
    gActiveCAD.SetColor(-1, colYBack)

    GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
    GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
    SkirtYokeBackSeams(CbWaistPt, CbHem)
    DressBackWaistDarts()

    AddLineBP(CbWaistPt, BSideWaist)

    ' Same four-way side seam choice as DartedSkirtYokeBack, with +X tests because the back side
    ' lies at larger X than centre back.
    If BSideHem.Y > DartPt1.Y Then
      BSideHem.Y = CbHem.Y
      If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
        If BSideWaist.X > BSideHem.X Then
          AddLineBP(BSideWaist, BSideHem)
        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
          AddLineBP(BSideWaist, BSideHem)
        Else
          dpP1.X = BSideHem.X
          dpP1.Y = BSideHem.Y + 0.25
          AddArcBP(BSideWaist, dpP1, BSideHem)
        End If
      Else
        AddLineBP(BSideWaist, BSideHem)
      End If
      FilledRectangleMarking(BSideHem)
    ElseIf BSideHem.Y = CbWaistPt.Y - udtSetting.HipDepth Then
      BSideHem.Y = CbHem.Y
      If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
        If BSideWaist.X > BSideHem.X Then
          AddLineBP(BSideWaist, BSideHem)
        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
          AddLineBP(BSideWaist, BSideHem)
        Else
          dpP1.X = BSideHem.X
          dpP1.Y = BSideHem.Y + 0.25
          AddArcBP(BSideWaist, dpP1, BSideHem)
        End If
      Else
        AddLineBP(BSideWaist, BSideHem)
      End If
      FilledRectangleMarking(BSideHem)
    ElseIf BSideHem.Y > CbWaistPt.Y - udtSetting.HipDepth Then
      BSideHem.Y = CbHem.Y
      If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
        If BSideWaist.X > BSideHem.X Then
          AddLineBP(BSideWaist, BSideHem)
        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
          AddLineBP(BSideWaist, BSideHem)
        Else
          dpP1.X = BSideHem.X
          dpP1.Y = BSideHem.Y + 0.25
          AddArcBP(BSideWaist, dpP1, BSideHem)
        End If
      Else
        AddLineBP(BSideWaist, BSideHem)
      End If
      FilledRectangleMarking(BSideHem)
    Else
      BSideHem.Y = CbHem.Y
      dpP1.X = BSideHip.X
      dpP1.Y = BSideHip.Y + 0.25
      If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
        If BSideWaist.X > dpP1.X Then
          AddLineBP(BSideWaist, BSideHip)
        Else
          AddArcBP(BSideWaist, dpP1, BSideHip)
        End If
      Else
        AddLineBP(BSideWaist, BSideHip)
      End If
      AddLineBP(BSideHip, BSideHem)
      FilledRectangleMarking(BSideHip)
    End If

    AddLineBP(CbHem, BSideHem)

    If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = CbWaistPt.Y - 2
    gsPieceName = "Yoke Back"
    DrawText(dpP0, 132)

    GetSeparatePiecesBackOffset(dpP0)
    dpP0.Y = 4
    SeparatePieces(132, dpP0)

  End Sub

#End Region

#Region "Dartless Skirt Yoke"
  ''' <summary>
  ''' Dartless yoke front: computes the one-dart geometry, moves the apex down to the hem and
  ''' rotates the side waist, mid-hip and side hem about it by the dart angle so the dart closes.
  ''' Draws the waist arc, side seam and a curved lower edge through the apex, writes the side
  ''' length into udtSetting.LYokeDepth, and calls a full elastic or dartless back.
  ''' </summary>
  Friend Sub DartlessSkirtYokeFront()

    Try
      gActiveCAD.SetLayer(-1, 131)
      gActiveCAD.SetColor(-1, colYFront)

      Select Case giGarmentType
        Case 3  ' dress
          GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
        Case 8  ' skirt
          GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      End Select

      GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)

      SkirtYokeFrontSeams(CfWaistPt, CfHem)

      ' The dart is not drawn; its apex is moved to the hem line so rotation about it keeps the
      ' lower edge meeting centre front at CfHem.Y.
      CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
      DartPt1.Y = CfHem.Y
      ' Angle between the legs seen from the lowered apex, right leg then left.
      dAngle = CalcAngle(DartPt1, RDart1, LDart1)

      LegLength = LINELENGTH(DartPt1, FSideWaist)
      ' Keeps the side waist at its distance from the apex and turns it by -dAngle, which swings
      ' the side section across the dart width.
      LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

      ' The waist arc is drawn after the rotation so it ends at the moved side waist.
      dpP0.X = -FCwd
      dpP0.Y = CfWaistPt.Y - 0.01
      AddArcBP(CfWaistPt, dpP0, FSideWaist)
      gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)

      ' Middle point for the side arc, 0.25 above the hem before rotation.
      FMidHip.X = FSideHem.X
      FMidHip.Y = FSideHem.Y + 0.25

      LegLength = LINELENGTH(DartPt1, FMidHip)
      LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)

      ' The side hem is rotated last; the line/arc choice below compares the rotated points.
      LegLength = LINELENGTH(DartPt1, FSideHem)
      LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)

      If FSideWaist.X < FSideHem.X Then
        AddLineBP(FSideWaist, FSideHem)
      ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
        AddLineBP(FSideWaist, FSideHem)
      Else
        AddArcBP(FSideWaist, FMidHip, FSideHem)
      End If

      ' Overwrites the global yoke depth with the side seam's arc length, so later readers of
      ' udtSetting.LYokeDepth (such as the straight and gored yokes) see it; it is measured as an
      ' arc even when a line was drawn.
      udtSetting.LYokeDepth = LENGTHOFARC(FSideWaist, FMidHip, FSideHem)
      ' The lower edge curves from the CF hem through the lowered apex to the rotated side hem.
      AddArcBP(CfHem, DartPt1, FSideHem)


      If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

      dpP0.X = -4
      dpP0.Y = CfWaistPt.Y - 1
      gsPieceName = "Yoke Front"
      DrawStyleText(dpP0, 131)

      ' Dartless pieces use a Y offset of 6 rather than 4.
      dpP0.X = 0
      dpP0.Y = 6
      SeparatePieces(131, dpP0)

      ' Waist code 4 gets the rectangular full elastic back; every other code gets the rotated
      ' dartless back.
      Select Case udtStyle.LWaist
        Case 4 ' full elastic
          FullElasticSkirtYokeBack()
        Case Else
          DartlessSkirtYokeBack()
      End Select

    Catch ex As Exception
      Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Dartless yoke back: same rotation about the lowered back dart apex as the front, with the dart
  ''' legs given in left-then-right order, then writes the side length into udtSetting.BYokeDepth.
  ''' </summary>
  Friend Sub DartlessSkirtYokeBack()

    gActiveCAD.SetLayer(-1, 132)
    gActiveCAD.SetColor(-1, colYBack)

    Select Case giGarmentType
      Case 3  ' dress
        GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
      Case 8  ' skirt
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
    End Select

    GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)

    SkirtYokeBackSeams(CbWaistPt, CbHem)

    CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
    DartPt1.Y = CbHem.Y
    ' Leg order is swapped relative to the front, so the same -dAngle rotation closes the back
    ' dart.
    dAngle = CalcAngle(DartPt1, LDart1, RDart1)

    LegLength = LINELENGTH(DartPt1, BSideWaist)
    LinePt(DartPt1, BSideWaist, LegLength, -dAngle, BSideWaist)

    dpP0.X = CbWaistPt.X + BCwd
    dpP0.Y = CbWaistPt.Y - 0.01
    AddArcBP(CbWaistPt, dpP0, BSideWaist)
    gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)


    BMidHip.X = BSideHem.X
    BMidHip.Y = BSideHem.Y + 0.25

    LegLength = LINELENGTH(DartPt1, BMidHip)

    LinePt(DartPt1, BMidHip, LegLength, -dAngle, BMidHip)

    LegLength = LINELENGTH(DartPt1, BSideHem)
    LinePt(DartPt1, BSideHem, LegLength, -dAngle, BSideHem)

    If BSideWaist.X > BSideHem.X Then
      AddLineBP(BSideWaist, BSideHem)
    ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
      AddLineBP(BSideWaist, BSideHem)
    Else
      AddArcBP(BSideWaist, BMidHip, BSideHem)
    End If
    ' Global back yoke depth becomes the side seam arc length.
    udtSetting.BYokeDepth = LENGTHOFARC(BSideWaist, BMidHip, BSideHem)
    ' Curved lower edge through the lowered apex.
    AddArcBP(CbHem, DartPt1, BSideHem)

    If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = CbWaistPt.Y - 1
    gsPieceName = "Yoke Back"
    DrawText(dpP0, 132)

    GetSeparatePiecesBackOffset(dpP0)
    dpP0.Y = 6
    SeparatePieces(132, dpP0)

  End Sub
#End Region

#Region "Chevron Skirt Yoke"
  ''' <summary>
  ''' Chevron yoke front: the dartless rotation method with skirt dimensions only, the centre front
  ''' hem lowered by 4 and a straight lower edge, so the edge slants from the deeper centre front up
  ''' to the side.
  ''' </summary>
  Friend Sub ChevronSkirtYokeFront()

    Try
      gActiveCAD.SetLayer(-1, 131)
      gActiveCAD.SetColor(-1, colYFront)

      GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
      CfHem.Y = CfHem.Y - 4  'Chevron skirt is 4 points longer on the side fronts

      SkirtYokeFrontSeams(CfWaistPt, CfHem)

      CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
      DartPt1.Y = CfHem.Y
      ' Dart angle from the apex, now at the lowered CF hem level.
      dAngle = CalcAngle(DartPt1, RDart1, LDart1)


      LegLength = LINELENGTH(DartPt1, FSideWaist)
      ' Side waist rotated about the apex by -dAngle at unchanged distance.
      LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

      dpP0.X = -FCwd
      dpP0.Y = CfWaistPt.Y - 0.01
      AddArcBP(CfWaistPt, dpP0, FSideWaist)
      gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)


      FMidHip.X = FSideHem.X
      FMidHip.Y = FSideHem.Y + 0.25

      LegLength = LINELENGTH(DartPt1, FMidHip)
      LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)

      LegLength = LINELENGTH(DartPt1, FSideHem)
      LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)

      If FSideWaist.X < FSideHem.X Then
        AddLineBP(FSideWaist, FSideHem)
      ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
        AddLineBP(FSideWaist, FSideHem)
      Else
        AddArcBP(FSideWaist, FMidHip, FSideHem)
      End If


      ' Global yoke depth becomes the side seam length, as in the dartless yoke.
      udtSetting.LYokeDepth = LENGTHOFARC(FSideWaist, FMidHip, FSideHem)

      ' Straight lower edge from the lowered centre front to the side hem forms the chevron slope.
      AddLineBP(CfHem, FSideHem)

      If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

      dpP0.X = -4
      dpP0.Y = CfWaistPt.Y - 1
      gsPieceName = "Yoke Front"
      DrawStyleText(dpP0, 131)

      dpP0.X = 0
      dpP0.Y = 6
      SeparatePieces(131, dpP0)

      ChevronSkirtYokeBack()



    Catch ex As Exception
      Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Chevron yoke back, matching the front: centre back hem lowered by 4, dart closed by rotation,
  ''' straight lower edge.
  ''' </summary>
  Friend Sub ChevronSkirtYokeBack()

    gActiveCAD.SetLayer(-1, 132)
    gActiveCAD.SetColor(-1, colYBack)
    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

    GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
    ' Lowered by 4 like the front so the side seams stay the same length.
    CbHem.Y = CbHem.Y - 4

    SkirtYokeBackSeams(CbWaistPt, CbHem)

    CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
    DartPt1.Y = CbHem.Y
    dAngle = CalcAngle(DartPt1, LDart1, RDart1)

    LegLength = LINELENGTH(DartPt1, BSideWaist)
    LinePt(DartPt1, BSideWaist, LegLength, -dAngle, BSideWaist)

    dpP0.X = CbWaistPt.X + BCwd
    dpP0.Y = CbWaistPt.Y - 0.01
    AddArcBP(CbWaistPt, dpP0, BSideWaist)
    gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)

    BMidHip.X = BSideHem.X
    BMidHip.Y = BSideHem.Y + 0.25

    LegLength = LINELENGTH(DartPt1, BMidHip)
    LinePt(DartPt1, BMidHip, LegLength, -dAngle, BMidHip)

    LegLength = LINELENGTH(DartPt1, BSideHem)
    LinePt(DartPt1, BSideHem, LegLength, -dAngle, BSideHem)

    If BSideWaist.X > BSideHem.X Then
      AddLineBP(BSideWaist, BSideHem)
    ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
      AddLineBP(BSideWaist, BSideHem)
    Else
      AddArcBP(BSideWaist, BMidHip, BSideHem)
    End If
    ' Global back yoke depth becomes the side seam length.
    udtSetting.BYokeDepth = LENGTHOFARC(BSideWaist, BMidHip, BSideHem)
    AddLineBP(CbHem, BSideHem)

    If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = CbWaistPt.Y - 1
    gsPieceName = "Yoke Back"
    DrawText(dpP0, 132)

    GetSeparatePiecesBackOffset(dpP0)
    dpP0.Y = 6
    SeparatePieces(132, dpP0)

  End Sub
#End Region

#Region "Elastic Waist Skirt Yoke"

  ''' <summary>
  ''' Elastic waist yoke front: the side hip is moved up to the yoke hem, giving a piece bounded by
  ''' a straight waist, a side curve and a straight lower edge back to centre front; it then calls
  ''' the elastic back for full elastic or the darted back otherwise.
  ''' </summary>
  Friend Sub DartedSkirtElasticYokeFront()

    Try
      Select Case giGarmentType
        Case 3  ' dress
          GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
        Case 8  ' skirt
          GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      End Select

      GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
      SkirtYokeFrontSeams(CfWaistPt, CfHem)
      ' Lifts the hip point to the yoke hem so the side curve ends on the lower edge.
      FSideHip.Y = CfHem.Y

      ' Layer and colour are set after the seams routine, which sets them itself as well.
      gActiveCAD.SetLayer(-1, 131)
      gActiveCAD.SetColor(-1, colYFront)
      ' Closures 1 and 2 get a centre front line tagged as a mirror line; 6 gets a plain line for
      ' the placket seam; others get nothing extra here.
      Select Case udtStyle.LClosure
        Case 1, 2
          Dim P1, P2 As Point2d

          P1.X = 0
          P1.Y = FSideHip.Y
          P2.X = 0
          P2.Y = CfWaistPt.Y
          DrawCF(P1, P2)
          bReturnVal = gActiveCAD.Last(glEHandle0)
          If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        Case 6 ' Dress button placket CF seam
          Dim P1 As Point2d
          Dim P2 As Point2d

          P1.X = 0
          P1.Y = FSideHip.Y
          P2.X = 0
          P2.Y = CfWaistPt.Y
          AddLineBP(P1, P2)
      End Select
      AddLineBP(CfWaistPt, FSideWaist)
      ' Waist length is the straight distance, since this waist is a line rather than an arc.
      gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

      ' Side curve from waist to the lifted hip, with its middle point 0.25 above the hip.
      dpP1.X = FSideHip.X
      dpP1.Y = FSideHip.Y + 0.25
      AddArcBP(FSideWaist, dpP1, FSideHip)

      Dim P3 As Point2d
      P3.X = 0
      P3.Y = FSideHip.Y
      ' Lower edge runs from the side to centre front at X = 0.
      AddLineBP(FSideHip, P3)

      If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

      Dim P5 As Point2d

      P5.X = -4
      P5.Y = CfWaistPt.Y - 1
      gsPieceName = "Yoke Front"
      DrawStyleText(P5, 131)

      P5.X = 0
      P5.Y = 4
      SeparatePieces(131, P5)


      Select Case udtStyle.LWaist
        Case 4  'Full elastic
          DartedSkirtElasticYokeBack()

        Case Else
          DartedSkirtYokeBack()
      End Select

    Catch ex As Exception
      Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
    End Try


  End Sub

  ''' <summary>
  ''' Elastic yoke back: a shallow waist arc, a side curve to the hip and a straight lower edge to
  ''' centre back, without darts.
  ''' </summary>
  Friend Sub DartedSkirtElasticYokeBack()

    gActiveCAD.SetLayer(-1, 132)
    gActiveCAD.SetColor(-1, colYBack)
    Select Case giGarmentType
      Case 3  ' dress
        GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
      Case 8  ' skirt
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
    End Select

    ' Refreshes both back dart points in module state before drawing.
    CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
    ' CbHem is not recomputed here, so the centre back seams end at the CbHem value left by an
    ' earlier routine.
    SkirtYokeBackSeams(CbWaistPt, CbHem)

    Dim P3, P4 As Point2d

    ' Waist arc middle point BCwd from centre back and 0.05 below the waist, a deeper dip than the
    ' 0.01 used elsewhere.
    P4.X = CbWaistPt.X + BCwd
    P4.Y = CbWaistPt.Y - 0.05
    AddArcBP(CbWaistPt, P4, BSideWaist)
    gdBWaistLength = LENGTHOFARC(CbWaistPt, P4, BSideWaist)

    P4.X = BSideHip.X
    P4.Y = BSideHip.Y + 0.25
    AddArcBP(BSideWaist, P4, BSideHip)

    ' Lower edge at hip level from the side to centre back at -gdBodyWidth.
    P4.X = -gdBodyWidth
    P4.Y = BSideHip.Y
    AddLineBP(BSideHip, P4)

    If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

    ' Label 4 below the waist.
    P3.X = -(gdBodyWidth - 2)
    P3.Y = CbWaistPt.Y - 4
    gsPieceName = "Yoke Back"
    DrawText(P3, 132)

    GetSeparatePiecesBackOffset(P3)
    P3.Y = 4
    SeparatePieces(132, P3)

  End Sub
#End Region

#Region "Full Elastic Skirt Yoke"

  ''' <summary>
  ''' Full elastic yoke front as a rectangle: side waist squared to the hip, centre front line by
  ''' closure, then a cutting outline drawn with DrawHemlineSeam, extended by the closure extension
  ''' at centre front and by a casing allowance at the waist. Calls the dartless back for waist code
  ''' 7, otherwise the full elastic back.
  ''' </summary>
  Friend Sub FullElasticSkirtYoke()

    Dim P1, P2 As Point2d
    Dim ExtFront As Double
    Dim SeamFront As Double
    Dim ButtonLength As Double

    ' The two tests cover every width: below 0.75 gives 0.25, 0.75 and up gives 0.5.
    If udtSetting.ButtonWidth < 0.75 Then ButtonLength = 0.25
    If udtSetting.ButtonWidth >= 0.75 Then ButtonLength = 0.5

    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)
    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

    GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)

    ' Side waist moved straight above the hip so the side seam is vertical with no waist shaping.
    FSideWaist.X = FSideHip.X
    FSideWaist.Y = CfWaistPt.Y

    ' Waist codes 3 and 7 need a folded casing: twice the band width plus seam plus 0.125, e.g.
    ' band 1 and seam 0.5 give 2.625.
    If udtStyle.LWaist = 3 Or udtStyle.LWaist = 7 Then
      SeamFront = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125
    Else
      SeamFront = udtSetting.SeamAll
    End If

    ' Button closures 1 and 7 add half a button plus ButtonLength (plus SeamAll for dresses,
    ' doubled plus 2 plus SeamAll for skirts); e.g. width 0.75 and seam 0.5 give 1.375 for a
    ' dress, 4.25 for a skirt.
    Select Case udtStyle.LClosure
      Case 1, 7
        If giGarmentType = 3 Then ' Dress
          ExtFront = udtSetting.ButtonWidth / 2 + ButtonLength + udtSetting.SeamAll
        Else ' Skirt
          ExtFront = (udtSetting.ButtonWidth / 2 + ButtonLength) * 2 + 2 + udtSetting.SeamAll
        End If
      Case 2
        ' Closure 2 uses FCwd as GetSkirtDimensions returned it, since SkirtYokeFrontSeams is not
        ' called here.
        ExtFront = FCwd * 2 + 2
      Case 3, 9, 10
        ExtFront = udtSetting.SeamAll
      Case Else
        ExtFront = 0
    End Select

    ' Centre front drawn as a CF line for front closures, a plain line for other codes, and not at
    ' all for pull-on codes 0, 3, 4 and 5.
    Select Case udtStyle.LClosure
      Case 1, 2, 7 ' CF closure
        DrawCF(CfWaistPt, CfHem)
      Case 0, 3, 4, 5 ' Pullon waist
      Case Else
        AddLineBP(CfWaistPt, CfHem)
    End Select

    AddLineBP(CfHem, FSideHem)
    P2.X = CfWaistPt.X
    P2.Y = CfWaistPt.Y
    DrawWaistline(P2, FSideWaist)
    AddLineBP(FSideWaist, FSideHem)
    FilledRectangleMarking(FSideHem)

    ' Button placket extends the waistline across the extension and marks it at the hem.
    Select Case udtStyle.LClosure
      Case 1  ' button placket
        P2.X = CfWaistPt.X + ExtFront
        P2.Y = CfWaistPt.Y
        DrawWaistline(CfWaistPt, P2)
        P2.X = CfHem.X + ExtFront
        P2.Y = CfHem.Y
        DrawMarkings(CfHem, P2)

    End Select

    ' Cutting outline runs up the extended front edge, across the top at the casing height, down
    ' the side 1 seam allowance outside it, and along the bottom.
    P1.X = CfWaistPt.X + ExtFront
    P1.Y = FSideHem.Y - udtSetting.SeamAll
    P2.X = CfWaistPt.X + ExtFront
    P2.Y = CfWaistPt.Y + SeamFront
    DrawHemlineSeam(P1, P2)

    P1.X = CfWaistPt.X + ExtFront
    P1.Y = CfWaistPt.Y + SeamFront
    P2.X = CfWaistPt.X
    P2.Y = CfWaistPt.Y + SeamFront
    DrawHemlineSeam(P1, P2)

    P1.X = CfWaistPt.X
    P1.Y = CfWaistPt.Y + SeamFront
    P2.X = FSideHem.X - udtSetting.SeamAll
    P2.Y = CfWaistPt.Y + SeamFront
    DrawHemlineSeam(P1, P2)

    P1.X = FSideHem.X - udtSetting.SeamAll
    P1.Y = CfWaistPt.Y + SeamFront
    P2.X = FSideHem.X - udtSetting.SeamAll
    P2.Y = FSideHem.Y - udtSetting.SeamAll
    DrawHemlineSeam(P1, P2)

    ' The bottom cutting line is drawn only with a positive seam allowance.
    If udtSetting.SeamAll > 0 Then

      P1.X = FSideHem.X - udtSetting.SeamAll
      P1.Y = FSideHem.Y - udtSetting.SeamAll
      P2.X = CfHem.X + ExtFront
      P2.Y = FSideHem.Y - udtSetting.SeamAll
      DrawHemlineSeam(P1, P2)

    End If

    P1.X = -2
    P1.Y = CfWaistPt.Y - 1
    gsPieceName = "Yoke Front"
    DrawStyleText(P1, 131)

    P1.X = 0
    P1.Y = 4
    SeparatePieces(131, P1)


    ' Waist code 7 gets the rotated dartless back; all others the rectangular full elastic back.
    Select Case udtStyle.LWaist
      Case 7
        DartlessSkirtYokeBack()
      Case Else
        FullElasticSkirtYokeBack()
    End Select

  End Sub

  ''' <summary>
  ''' Full elastic yoke back as a rectangle: side waist squared to the hip, centre back line only
  ''' for the CB zipper, then a cutting outline with casing allowance at the waist and an extension
  ''' only for that zipper.
  ''' </summary>
  Friend Sub FullElasticSkirtYokeBack()

    gActiveCAD.SetLayer(-1, 132)
    gActiveCAD.SetColor(-1, colYBack)

    Dim P1, P2 As Point2d
    Dim SeamBack As Double
    Dim ExtBack As Double

    ' Back casing codes are 3 and 4, while the front routine uses 3 and 7.
    If udtStyle.LWaist = 3 Or udtStyle.LWaist = 4 Then
      SeamBack = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125
    Else
      SeamBack = udtSetting.SeamAll
    End If
    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
    GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
    ' Only the CB zipper (closure 4) adds a seam allowance beyond centre back.
    If udtStyle.LClosure = 4 Then
      ExtBack = udtSetting.SeamAll
    Else
      ExtBack = 0
    End If

    BSideWaist.X = BSideHip.X
    BSideWaist.Y = CbWaistPt.Y

    Select Case udtStyle.LClosure
      Case 4 ' CB Zipper
        AddLineBP(CbWaistPt, CbHem)
      Case Else
    End Select

    DrawWaistline(CbWaistPt, BSideWaist)
    AddLineBP(BSideWaist, BSideHem)
    FilledRectangleMarking(BSideHem)
    AddLineBP(CbHem, BSideHem)

    ' Cutting outline: centre back edge less ExtBack, across the top at the casing height, down
    ' the side 1 seam allowance beyond it, and along the bottom.
    P1.X = CbWaistPt.X - ExtBack
    P1.Y = BSideHem.Y - udtSetting.SeamAll
    P2.X = CbWaistPt.X - ExtBack
    P2.Y = CbWaistPt.Y + SeamBack
    DrawHemlineSeam(P1, P2)

    P1.X = CbWaistPt.X - ExtBack
    P1.Y = CbWaistPt.Y + SeamBack
    P2.X = BSideWaist.X + udtSetting.SeamAll
    P2.Y = CbWaistPt.Y + SeamBack
    DrawHemlineSeam(P1, P2)

    P1.X = BSideWaist.X + udtSetting.SeamAll
    P1.Y = CbWaistPt.Y + SeamBack
    P2.X = BSideWaist.X + udtSetting.SeamAll
    P2.Y = BSideHem.Y - udtSetting.SeamAll
    DrawHemlineSeam(P1, P2)

    If udtSetting.SeamAll > 0 Then
      P1.X = BSideWaist.X + udtSetting.SeamAll
      P1.Y = BSideHem.Y - udtSetting.SeamAll
      P2.X = CbWaistPt.X - ExtBack
      P2.Y = BSideHem.Y - udtSetting.SeamAll
      DrawHemlineSeam(P1, P2)
    End If

    ' Label 2 inside centre back and 2 below the waist.
    P1.X = CbWaistPt.X + 2
    P1.Y = CbWaistPt.Y - 2
    gsPieceName = "Yoke Back"
    DrawText(P1, 132)

    GetSeparatePiecesBackOffset(P1)
    P1.Y = 4
    SeparatePieces(132, P1)

  End Sub

  ''' <summary>
  ''' Gored full elastic yoke front: the one-dart position splits the rectangular yoke into a centre
  ''' front panel (layer 131) and a side front panel (layer 133), each with its own cutting outline,
  ''' then calls the gored back.
  ''' </summary>
  Friend Sub FullElasticGoredSkirtYoke()

    Dim P1, P2 As Point2d
    Dim ExtFront, SeamFront As Double
    Dim ButtonLength As Double

    If udtSetting.ButtonWidth < 0.75 Then ButtonLength = 0.25
    If udtSetting.ButtonWidth >= 0.75 Then ButtonLength = 0.5

    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)
    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

    ' Only the dart position is used, as the vertical line where the front is split.
    CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

    ' Yoke depth comes from udtSetting.LYokeDepth, which the dartless and chevron yokes overwrite
    ' with their side seam length.
    CfHem.X = 0
    CfHem.Y = CfWaistPt.Y - udtSetting.LYokeDepth

    FSideWaist.X = FSideHip.X
    FSideWaist.Y = CfWaistPt.Y

    FSideHem.X = FSideHip.X
    FSideHem.Y = CfWaistPt.Y - udtSetting.LYokeDepth


    If udtStyle.LWaist = 3 Then
      SeamFront = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125
    Else
      SeamFront = udtSetting.SeamAll
    End If
    ' Closures other than 1 to 4 leave ExtFront at 0.
    Select Case udtStyle.LClosure
      Case 1
        ExtFront = (udtSetting.ButtonWidth / 2 + ButtonLength) * 2 + 2
      Case 2
        ExtFront = FCwd * 2 + 2
      Case 3
        ExtFront = udtSetting.SeamAll
      Case 4
        ExtFront = udtSetting.SeamAll
    End Select

    ' Both dart legs are moved to the apex X, so the split line is vertical and the panels share
    ' one edge.
    RDart1.X = DartPt1.X
    LDart1.X = DartPt1.X
    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)

    AddLineBP(CfWaistPt, CfHem)
    DrawWaistline(CfWaistPt, RDart1)
    P1.X = DartPt1.X
    P1.Y = CfHem.Y
    AddLineBP(P1, LDart1)
    P1.X = DartPt1.X
    P1.Y = CfHem.Y
    AddLineBP(CfHem, P1)
    P1.X = CfHem.X
    P1.Y = FSideHem.Y - udtSetting.SeamAll
    P2.X = CfHem.X + ExtFront
    P2.Y = FSideHem.Y - udtSetting.SeamAll
    AddLineBP(P1, P2)
    ' CfHem.X is 0 here, so ExtFront alone is the same X as CfHem.X + ExtFront above.
    P1.X = ExtFront
    P1.Y = FSideHem.Y - udtSetting.SeamAll
    P2.X = ExtFront
    P2.Y = CfWaistPt.Y + SeamFront
    AddLineBP(P1, P2)
    P1.X = CfHem.X + ExtFront
    P1.Y = CfWaistPt.Y + SeamFront
    P2.X = RDart1.X - udtSetting.SeamAll
    P2.Y = CfWaistPt.Y + SeamFront
    AddLineBP(P1, P2)

    ' Centre front marking sits half a button plus 0.5 out for closure 1 (e.g. width 1 gives 1.0)
    ' or FCwd out for closure 2.
    If udtStyle.LClosure = 1 Then
      P1.X = udtSetting.ButtonWidth / 2 + 0.5
      P1.Y = FSideHem.Y - udtSetting.SeamAll
      P2.X = udtSetting.ButtonWidth / 2 + 0.5
      P2.Y = CfWaistPt.Y + SeamFront
      DrawCF(P1, P2)

    ElseIf udtStyle.LClosure = 2 Then
      P1.X = FCwd
      P1.Y = FSideHem.Y - udtSetting.SeamAll
      P2.X = FCwd
      P2.Y = CfWaistPt.Y + SeamFront
      DrawCF(P1, P2)

    End If

    ' Centre panel's split edge gets its allowance toward the side, at RDart1.X minus SeamAll.
    P1.X = RDart1.X - udtSetting.SeamAll
    P1.Y = CfWaistPt.Y + SeamFront
    P2.X = RDart1.X - udtSetting.SeamAll
    P2.Y = CfHem.Y - udtSetting.SeamAll
    AddLineBP(P1, P2)

    If udtSetting.SeamAll > 0 Then
      P1.X = RDart1.X - udtSetting.SeamAll
      P1.Y = CfHem.Y - udtSetting.SeamAll
      P2.X = CfHem.X + udtSetting.SeamAll
      P2.Y = CfHem.Y - udtSetting.SeamAll
      AddLineBP(P1, P2)
    End If

    ' The side front panel goes on its own layer so SeparatePieces can move it apart from the
    ' centre panel.
    gActiveCAD.SetLayer(-1, 133)
    gActiveCAD.SetColor(-1, colYSFront)

    DrawWaistline(LDart1, FSideWaist)
    P1.X = DartPt1.X
    P1.Y = CfHem.Y
    AddLineBP(P1, LDart1)
    AddLineBP(FSideWaist, FSideHem)
    FilledRectangleMarking(FSideHem)
    P1.X = DartPt1.X
    P1.Y = FSideHem.Y
    AddLineBP(FSideHem, P1)

    ' Side panel allowance at the split edge goes toward centre front, mirroring the centre
    ' panel's.
    P1.X = LDart1.X + udtSetting.SeamAll
    P1.Y = CfWaistPt.Y + SeamFront
    P2.X = FSideWaist.X - udtSetting.SeamAll
    P2.Y = CfWaistPt.Y + SeamFront
    AddLineBP(P1, P2)

    P1.X = LDart1.X + udtSetting.SeamAll
    P1.Y = CfWaistPt.Y + SeamFront
    P2.X = LDart1.X + udtSetting.SeamAll
    P2.Y = CfHem.Y - udtSetting.SeamAll
    AddLineBP(P1, P2)

    P1.X = FSideHem.X - udtSetting.SeamAll
    P1.Y = CfWaistPt.Y + SeamFront
    P2.X = FSideHem.X - udtSetting.SeamAll
    P2.Y = FSideHem.Y - udtSetting.SeamAll
    AddLineBP(P1, P2)

    If udtSetting.SeamAll > 0 Then
      P1.X = FSideHem.X - udtSetting.SeamAll
      P1.Y = FSideHem.Y - udtSetting.SeamAll
      P2.X = LDart1.X + udtSetting.SeamAll
      P2.Y = FSideHem.Y - udtSetting.SeamAll
      AddLineBP(P1, P2)
    End If

    P1.X = -4
    P1.Y = CfWaistPt.Y - 1
    gsPieceName = "Yoke Front"
    DrawStyleText(P1, 131)

    P1.X = FSideWaist.X + 2
    P1.Y = CfWaistPt.Y - 1
    gsPieceName = "Yoke Side Front"
    DrawText(P1, 131)

    ' The two front panels get different offsets, (0, 5) and (-3, 4), so they do not overlap.
    P1.X = 0
    P1.Y = 5
    SeparatePieces(131, P1)

    P1.X = -3
    P1.Y = 4
    SeparatePieces(133, P1)

    FullElasticGoredSkirtYokeBack()

  End Sub

  ''' <summary>
  ''' Gored full elastic yoke back: splits the rectangular back at the back dart X into a centre
  ''' back panel (layer 132) and a side back panel (layer 134), each with a cutting outline.
  ''' </summary>
  Friend Sub FullElasticGoredSkirtYokeBack()

    gActiveCAD.SetLayer(-1, 132)
    gActiveCAD.SetColor(-1, colYBack)

    Dim P1, P2 As Point2d
    Dim SeamBack As Double

    ' Only waist code 3 adds the casing allowance in the gored yoke.
    If udtStyle.LWaist = 3 Then
      SeamBack = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125
    Else
      SeamBack = udtSetting.SeamAll
    End If
    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
    CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

    ' Centre back at -gdBodyWidth and the lower edge at the global yoke depth, like the gored
    ' front.
    CbHem.X = -gdBodyWidth
    CbHem.Y = CbWaistPt.Y - udtSetting.LYokeDepth
    BSideWaist.X = BSideHip.X
    BSideWaist.Y = CbWaistPt.Y
    BSideHem.X = BSideHip.X
    BSideHem.Y = CbWaistPt.Y - udtSetting.LYokeDepth

    ' Both legs moved to the apex X so the two back panels meet on one vertical line.
    RDart1.X = DartPt1.X
    LDart1.X = DartPt1.X
    AddLineBP(CbWaistPt, CbHem)
    DrawWaistline(CbWaistPt, LDart1)
    P1.X = DartPt1.X
    P1.Y = CbHem.Y
    AddLineBP(LDart1, P1)
    AddLineBP(CbHem, P1)

    ' Centre back panel outline: SeamAll beyond centre back, the casing height at the top, SeamAll
    ' past the split line toward the side.
    P1.X = CbWaistPt.X - udtSetting.SeamAll
    P1.Y = BSideHem.Y - udtSetting.SeamAll
    P2.X = CbWaistPt.X - udtSetting.SeamAll
    P2.Y = CbWaistPt.Y + SeamBack
    AddLineBP(P1, P2)

    P1.X = CbWaistPt.X - udtSetting.SeamAll
    P1.Y = CbWaistPt.Y + SeamBack
    P2.X = LDart1.X + udtSetting.SeamAll
    P2.Y = CbWaistPt.Y + SeamBack
    AddLineBP(P1, P2)

    P1.X = LDart1.X + udtSetting.SeamAll
    P1.Y = CbWaistPt.Y + SeamBack
    P2.X = LDart1.X + udtSetting.SeamAll
    P2.Y = BSideHem.Y - udtSetting.SeamAll
    AddLineBP(P1, P2)


    If udtSetting.SeamAll > 0 Then
      P1.X = LDart1.X + udtSetting.SeamAll
      P1.Y = BSideHem.Y - udtSetting.SeamAll
      P2.X = CbWaistPt.X - udtSetting.SeamAll
      P2.Y = BSideHem.Y - udtSetting.SeamAll
      AddLineBP(P1, P2)
    End If

    ' Side back panel on its own layer.
    gActiveCAD.SetLayer(-1, 134)
    gActiveCAD.SetColor(-1, colYSBack)

    DrawWaistline(BSideWaist, RDart1)
    AddLineBP(BSideWaist, BSideHem)
    FilledRectangleMarking(BSideHem)
    P1.X = DartPt1.X
    P1.Y = CbHem.Y
    AddLineBP(RDart1, P1)
    AddLineBP(BSideHem, P1)

    P1.X = RDart1.X - udtSetting.SeamAll
    P1.Y = BSideHem.Y - udtSetting.SeamAll
    P2.X = RDart1.X - udtSetting.SeamAll
    P2.Y = RDart1.Y + SeamBack
    AddLineBP(P1, P2)

    P1.X = RDart1.X - udtSetting.SeamAll
    P1.Y = CbWaistPt.Y + SeamBack
    P2.X = BSideWaist.X + udtSetting.SeamAll
    P2.Y = CbWaistPt.Y + SeamBack
    AddLineBP(P1, P2)

    P1.X = BSideWaist.X + udtSetting.SeamAll
    P1.Y = CbWaistPt.Y + SeamBack
    P2.X = BSideWaist.X + udtSetting.SeamAll
    P2.Y = BSideHem.Y - udtSetting.SeamAll
    AddLineBP(P1, P2)

    If udtSetting.SeamAll > 0 Then
      P1.X = RDart1.X - udtSetting.SeamAll
      P1.Y = BSideHem.Y - udtSetting.SeamAll
      P2.X = BSideHem.X + udtSetting.SeamAll
      P2.Y = BSideHem.Y - udtSetting.SeamAll
      AddLineBP(P1, P2)
    End If

    P1.X = CbWaistPt.X + 2
    P1.Y = CbWaistPt.Y - 2
    gsPieceName = "Yoke Back"
    DrawText(P1, 132)

    ' Side back label 2 inside the side toward centre back.
    P1.X = BSideHip.X - 2
    P1.Y = CbWaistPt.Y - 2
    gsPieceName = "Yoke Side Back"
    DrawText(P1, 132)

    ' Different offsets for the two back panels so they separate from the front panels and from
    ' each other.
    P1.X = -12
    P1.Y = 5
    SeparatePieces(132, P1)

    P1.X = -7
    P1.Y = 4
    SeparatePieces(134, P1)


  End Sub

#End Region
  '****************************************************************************
  '**************************** Subroutines ***********************************
  '****************************************************************************
#Region "Subroutines"
  ''' <summary>
  ''' Draws the yoke centre front for the current closure and adjusts CfWaistPt and FCwd, which
  ''' callers pass as their own module fields and then use for the waist.
  ''' </summary>
  Friend Sub SkirtYokeFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)

    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)

    '   End of hip seam in line with front body waist point

    If udtStyle.LWaist = 5 Then ' Fold over elastic
      ' Because CfWaistPt is ByRef, raising it here raises the caller's waist line, e.g. 10
      ' becomes 12.5 for fold-over elastic or 10 plus the band width for an elastic waistband.
      CfWaistPt.Y = CfWaistPt.Y + 2.5
    ElseIf udtStyle.LWaist = 11 Then  ' Elastic Waistband
      CfWaistPt.Y = CfWaistPt.Y + udtSetting.WaistbandWidth
    End If
    ' Recomputes FCwd from chest and ease, e.g. 36 + 4 gives 40 / 4 / 3 = 3.33, replacing the
    ' getter's value for the waist arcs drawn afterwards.
    FCwd = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 / 3
    Dim ExtFront As Double
    Dim SeamFront As Double

    Select Case giGarmentType
      Case 3  ' dress
        ' For dresses the global lower closure is overwritten with the upper closure, so every
        ' later test of LClosure sees the bodice closure.
        udtStyle.LClosure = udtStyle.UClosure
    End Select
    ' Fills the front extension and seam widths for the current closure.
    GetExtensions(ExtFront, SeamFront)

    Dim P1, P2 As Point2d

    ' Front closures draw the CF line plus a rectangle of width ExtFront from hem to waist beside
    ' it.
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

      ' These closures get a plain centre front seam line.
      Case 3, 9, 10
        AddLineBP(CfHem, CfWaistPt)
      Case Else ' (could be pull over or elastic with drawstring)
        ' Fold: the centre front is tagged as the mirror line when its handle is available.
        DrawCF(CfHem, CfWaistPt)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        ' With seam allowances the fold line continues SeamAll above the waist, and a hem
        ' allowance line runs SeamAll below the CF hem.
        If udtSetting.SeamAll > 0 Then
          P1.X = 0
          P1.Y = CfWaistPt.Y + udtSetting.SeamAll
          DrawCF(P1, CfWaistPt)

          P2.X = 0
          P2.Y = CfHem.Y - udtSetting.SeamAll
          DrawHemlineSeam(CfHem, P2)
        End If

    End Select

    gActiveCAD.SetLayer(-1, 131)
    gActiveCAD.SetColor(-1, colYFront)

  End Sub

  ''' <summary>
  ''' Draws the yoke centre back for the current dress or skirt closure, at -gdBodyWidth.
  ''' </summary>
  Friend Sub SkirtYokeBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)

    gActiveCAD.SetLayer(-1, 132)
    gActiveCAD.SetColor(-1, colYBack)

    Dim ExtBack, SeamBack As Double
    ' The first output of GetExtensions is stored in SeamBack, which sets the CB zipper extension
    ' width below.
    GetExtensions(SeamBack, ExtBack)

    Dim P1, P2 As Point2d
    Select Case giGarmentType
      Case 3  ' dress

        ' Dress back closures: 1 gets a plain line, 3 a CB line with a zipper extension of width
        ' SeamBack, and others a CB fold.
        Select Case udtStyle.BClosure
          Case 1 'Pullon
            P1.X = -gdBodyWidth
            P1.Y = CbHem.Y
            P2.X = -gdBodyWidth
            P2.Y = CbWaistPt.Y
            AddLineBP(P1, P2)
          Case 3 ' CB Zipper
            P1.X = -gdBodyWidth
            P1.Y = CbHem.Y
            P2.X = -gdBodyWidth
            P2.Y = CbWaistPt.Y
            DrawCF(CbWaistPt, CbHem)

            ' Zipper extension edge SeamBack beyond centre back, joined to the waist and hem
            ' points.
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
            ' CB fold line extends SeamAll beyond the hem and waist and is tagged as the mirror
            ' line when its handle is available.
            P1.X = -gdBodyWidth
            P1.Y = CbHem.Y - udtSetting.SeamAll
            P2.X = -gdBodyWidth
            P2.Y = CbWaistPt.Y + udtSetting.SeamAll
            DrawCB(P1, P2)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        End Select
      Case 8  ' skirt
        Select Case udtStyle.LClosure
          ' Skirts with a CB zipper get a plain seam line; all other skirt closures get the tagged
          ' CB fold.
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


    gActiveCAD.SetLayer(-1, 132)
    gActiveCAD.SetColor(-1, colYBack)

  End Sub

#End Region


End Module
