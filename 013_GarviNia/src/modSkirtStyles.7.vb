' Drafts three skirt patterns on the active CAD drawing: a handkerchief skirt laid out as a square
' with a quarter-circle waist cut from one corner, a straight skirt with a hip yoke drawn as front
' and back pieces, and a chevron skirt drawn as one slanted tier band. Each routine selects a
' layer and colour, derives key points from the shared measurement, setting and style records,
' adds outline lines and arcs, and tags the last entity with copy-count or mirror-line data. Each
' one then optionally adds seam allowance and places label text. Module-level points such as dpP0,
' dpP1, P0, FSideHip and CfHem are scratch state reused between steps. The chevron front calls the
' chevron back itself, and the yoked back ends by drafting the yoke waistline from its own yoke
' depth.
Imports System.Reflection
Imports CADEngineCameo.NET
Imports PLUSManaged

Partial Module modSkirtStyles
  'Handkerchief Skirt
  'PairOfLines parameters
  'Dart parameters
  'Dart parameters
  'Dart parameters
  'Chevron skirt
  'Graph

  Friend Sub HandkerchiefSkirt()
    ' len is the radius of the waist arc, centred on the origin, and uLength is the skirt length
    ' laid out beyond it, so the piece is a square of side len + uLength.
    Dim r As Double
    Dim len As Double
    Dim uLength As Double
    Dim FClosure As Integer
    Dim BClosure As Integer
    Dim CfWaist As Point2d
    Dim CbWaist As Point2d
    ' HemCorner is the square's corner opposite the origin.
    Dim HemCorner As Point2d

    Try

      ' Layer 108 and the front colour hold this whole piece, and AddSeams and DrawStyleText below
      ' target the same layer number.
      gActiveCAD.SetLayer(-1, 108)
      'Change current color + to front piece color
      gActiveCAD.SetColor(-1, colLFront)

      'put the extensions in their proper place in the pattern
      GetExtensions(FExtension, BExtension)


      ' 6.28318530717958 is 2π, so a circumference divided by it gives a radius, and the extra
      ' factor 2 makes the quarter arc span half the waist. Example: waist 28 plus ease 1 gives
      ' len = 29 / 2π × 2 ≈ 9.23, and a quarter arc of π × 9.23 / 2 ≈ 14.5, which is half of 29.
      Select Case giGarmentType
        Case 3, 16
          FClosure = udtStyle.UClosure
          BClosure = udtStyle.BClosure
          Select Case udtStyle.ULength
            Case 1
              ' r doubles the sum of the front and back stitched waist lengths before it becomes a
              ' radius.
              r = (gdFStWaistLen + gdBStWaistLen) * 2
              len = r / 6.28318530717958 * 2
              Select Case udtStyleText.LStyle
                ' A yoked lower is shortened by HipDepth less RaiseWaist, and a handkerchief lower
                ' keeps the full finished length; any other LStyle leaves uLength at zero.
                Case "Yoked" : uLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                Case "Handkerchief" : uLength = udtSetting.FinLength
              End Select

            Case 2
              len = (udtMeas.WaistCir + udtSetting.WaistEase) / 6.28318530717958 * 2
              Select Case udtStyleText.LStyle
                Case "Yoked" : uLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                Case "Handkerchief" : uLength = udtSetting.FinLength
              End Select

            Case 3
              len = (gdFWaistLength + gdBWaistLength) * 2 / 6.28318530717958 * 2
              Select Case udtStyleText.LStyle
                ' Here a yoked lower loses the whole HipDepth, and every other style adds
                ' RaiseWaist to the finished length.
                Case "Yoked" : uLength = udtSetting.FinLength - udtSetting.HipDepth
                Case Else : uLength = udtSetting.FinLength + udtSetting.RaiseWaist
              End Select

            Case 4
              Select Case udtStyle.WaistFit
                ' This radius is not doubled, so the quarter arc covers a quarter of the
                ' circumference rather than half.
                Case 2 : len = (gdFStWaistLen + gdBStWaistLen) * 2 / 6.28318530717958
                Case Else : len = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958
              End Select
              uLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
          End Select


        ' Only the front closure is set here, so BClosure stays 0 and the back edge is drawn as a
        ' plain line.
        Case 2, 4
          FClosure = udtStyle.UClosure
          len = (udtMeas.WaistCir + udtSetting.WaistEase) / 6.28318530717958 * 2
          uLength = udtSetting.FinLength

        Case 8, 18
          FClosure = udtStyle.LClosure
          Select Case udtStyleText.LStyle
            Case "Yoked"
              len = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958 * 2
              uLength = udtSetting.FinLength - udtSetting.LYokeDepth

            Case "Handkerchief"
              len = (udtSetting.LowWaist + udtSetting.WaistEase) / 6.28318530717958 * 2
              uLength = udtSetting.FinLength
          End Select

        ' Besides the radius, this case overwrites the shared front and back waist lengths with a
        ' quarter of the hip round plus ease (LWaist 3, 12, 15) or of the waist round plus ease;
        ' the radius comes from the hip round in both branches.
        Case 20
          FClosure = udtStyle.UClosure
          Select Case udtStyleText.UStyle
            Case "Anarkali"
              r = (gdFStWaistLen + gdBStWaistLen) * 2
              ' Halving r cancels the later doubling, so the Anarkali radius is simply r / 2π.
              len = r / 2 / 6.28318530717958 * 2
            Case Else
              Select Case udtStyle.LWaist
                Case 3, 12, 15
                  len = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958 * 2
                  gdFWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
                  gdBWaistLength = gdFWaistLength
                Case Else
                  len = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958 * 2
                  gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                  gdBWaistLength = gdFWaistLength
              End Select
          End Select
          uLength = udtSetting.FinLength

        ' These types assign nothing, so len, uLength and both closures stay at zero and the
        ' points below collapse onto the axes' origin.
        Case 5

        Case 6

        Case 7

        Case 17

        Case 19

      End Select

      ' The CF edge lies on the X axis and the CB edge on the negative Y axis; with len 9.23 and
      ' uLength 25, CfHem is (34.23, 0) and HemCorner is (34.23, -34.23).
      CfWaist.X = len
      CfWaist.Y = 0
      CfHem.X = len + uLength
      CfHem.Y = 0
      CbWaist.X = 0
      CbWaist.Y = -len
      FSideHem.X = 0
      FSideHem.Y = -(len + uLength)
      HemCorner.X = len + uLength
      HemCorner.Y = -(len + uLength)

      ' Closure 3 adds a back extension: DrawCB marks the CB line, and three lines close a strip
      ' BExtension wide on its negative-X side.
      If BClosure = 3 Then
        DrawCB(CbWaist, FSideHem)
        dpP0.X = CbWaist.X - BExtension
        dpP0.Y = CbWaist.Y
        dpP1.X = FSideHem.X - BExtension
        dpP1.Y = FSideHem.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = CbWaist.X - BExtension
        dpP0.Y = CbWaist.Y
        AddLineBP(CbWaist, dpP0)
        dpP1.X = FSideHem.X - BExtension
        dpP1.Y = FSideHem.Y
        AddLineBP(FSideHem, dpP1)
      Else
        AddLineBP(CbWaist, FSideHem)
      End If

      ' These closures add a strip FExtension wide on the positive-Y side of the CF edge, closed
      ' by short lines at the waist and the hem.
      Select Case FClosure
        'center front closure
        Case 1, 2, 7, 13 'cf seam
          DrawCF(CfWaist, CfHem)
          dpP0.X = CfWaist.X
          dpP0.Y = FExtension
          dpP1.X = CfHem.X
          dpP1.Y = FExtension
          AddLineBP(dpP0, dpP1)
          dpP0.X = CfWaist.X
          dpP0.Y = FExtension
          AddLineBP(dpP0, CfWaist)
          dpP0.X = len + uLength
          dpP0.Y = FExtension
          AddLineBP(dpP0, CfHem)

          'opened seam
        Case 8
          ' Closure 8 puts the outer cut edge one unit beyond FExtension and draws a second CF
          ' marking at FExtension itself.
          DrawCF(CfWaist, CfHem)
          dpP0.X = CfWaist.X
          dpP0.Y = FExtension + 1
          dpP1.X = CfHem.X
          dpP1.Y = FExtension + 1
          AddLineBP(dpP0, dpP1)
          dpP0.X = len
          dpP0.Y = FExtension + 1
          AddLineBP(dpP0, CfWaist)
          dpP0.X = len + uLength
          dpP0.Y = FExtension + 1
          AddLineBP(dpP0, CfHem)
          dpP0.X = len
          dpP0.Y = FExtension
          dpP1.X = len + uLength
          dpP1.Y = FExtension
          DrawCF(dpP0, dpP1)

          'complete waist
        Case Else
          ' LWaist 15 splits the CF edge HipDepth from the waist (Locate writes FSideHip). The
          ' waist-to-hip part is marked and gets a one-unit strip on its +Y side, and a plain line
          ' continues to the hem.
          Select Case udtStyle.LWaist
            Case 15
              Dim Value As Double
              Value = udtSetting.HipDepth
              Locate(CfWaist, CfHem, Value, FSideHip)
              dpP0.X = CfWaist.X
              dpP0.Y = CfWaist.Y + 1
              dpP1.X = FSideHip.X
              dpP1.Y = FSideHip.Y + 1
              DrawMarkings(CfWaist, FSideHip)
              AddLineBP(FSideHip, CfHem)
              AddLineBP(CfWaist, dpP0)
              AddLineBP(dpP0, dpP1)
              AddLineBP(dpP1, FSideHip)
            Case Else
              AddLineBP(CfWaist, CfHem)
          End Select
      End Select


      'Draw arc
      dpP0.X = 0
      ' The waist arc runs from CbWaist through P0 to CfWaist. Both ends lie len from the origin,
      ' and P0 comes from LinePt at distance len with gd45Angle.
      dpP0.Y = 0
      dpP1.X = 0
      dpP1.Y = -len
      LinePt(dpP0, dpP1, len, gd45Angle, P0)
      AddArcBP(dpP1, P0, CfWaist)

      If udtStyleText.LStyle = "Yoked" Then
        ' LegLength keeps the waist arc length in shared state for yoked styles.
        LegLength = LENGTHOFARC(dpP1, P0, CfWaist)
        LocatePtArc(dpP1, P0, CfWaist, LegLength / 2, dpP0)
      End If

      ' These two hem edges close the outline; the second, HemCorner to CfHem, is the entity
      ' tagged for three copies.
      AddLineBP(FSideHem, HemCorner)
      AddLineBP(HemCorner, CfHem)
      bReturnVal = gActiveCAD.Last(glEHandle0)
      If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)

      If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

      ' The label sits at (len, -len), on the diagonal just outside the waist arc.
      dpP0.X = len
      dpP0.Y = -len
      gsPieceName = "Handkerchief Skirt"
      DrawStyleText(dpP0, 108)

      If udtStyleText.LStyle = "Yoked" Then
        GetSeparatePiecesFrontOffset(dpP0)
        SeparatePieces(108, dpP0)
      End If

      ' Types 16 and Anarkali 20 move the piece again by a fixed offset; for example, FinLength 30
      ' under type 16 shifts it by (-30, -15).
      Select Case giGarmentType
        Case 16
          dpP0.X = -udtSetting.FinLength
          dpP0.Y = -(udtSetting.FinLength / 2)
          SeparatePieces(108, dpP0)

        Case 20
          If udtStyleText.UStyle = "Anarkali" Then
            dpP0.X = -(len * 5)
            dpP0.Y = -4
            SeparatePieces(108, dpP0)
          End If
      End Select

    Catch ex As Exception
      ' Errors go to GeneralError with this routine's name and are not rethrown, so entities added
      ' before a failure remain in the drawing.
      Dim sCurrentMethod As String = MethodBase.GetCurrentMethod.Name
      GeneralError(sCurrentMethod, ex)
    End Try
  End Sub


  Friend Sub StraightDartedYokeSkirtFront()
    Dim r As Double

    Try

      ' Selector 1 is the front; the back routine passes 2.
      GetLayer(iLayerNum, colLayerColor, 1)

      'Get the cf waist, stitching line and hipline
      GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

      ' Yoke depth is capped one unit above the hipline: HipDepth 8 with LYokeDepth 9 gives r = 7,
      ' while a yoke depth of 6 is kept as 6.
      If udtSetting.LYokeDepth >= udtSetting.HipDepth Then
        r = udtSetting.HipDepth - 1
      Else
        r = udtSetting.LYokeDepth
      End If

      ' P0 is the CF yoke seam point, r below the CF waist, and the skirt's CF edge starts there
      ' rather than at the waist.
      P0.X = CfWaistPt.X
      P0.Y = CfWaistPt.Y - r

      SkirtFrontSeams(P0, CfHem)

      ' FMidHip, a quarter unit above the side hip, is the middle point of the curved side seam
      ' between the yoke line and the hip.
      FMidHip.X = FSideHip.X
      FMidHip.Y = FSideHip.Y + 0.25
      ' LocatePtArc measures r along the side arc and writes the result back into FSideWaist. Its
      ' Y is then forced onto the yoke line, so the yoke seam is horizontal while its X follows
      ' the curve.
      LocatePtArc(FSideWaist, FMidHip, FSideHip, r, FSideWaist)

      FSideWaist.Y = CfWaistPt.Y - r
      dpP0.X = CfWaistPt.X
      dpP0.Y = CfWaistPt.Y - r
      AddLineBP(dpP0, FSideWaist)
      ' gdFYokeLength keeps the front yoke seam length in shared state.
      gdFYokeLength = LINELENGTH(dpP0, FSideWaist)
      AddArcBP(FSideWaist, FMidHip, FSideHip)

      'start by marking the sideseam hip point
      FilledRectangleMarking(FSideHip)

      'Then Mark the hem if close or open sweep
      If udtStyle.HemlineSweep = 3 Then
        ' Sweep 3 flares the side hem one unit toward +X; in every case the hem sits at Y = 0.
        FSideHem.X = FSideHip.X + 1
      Else
        FSideHem.X = FSideHip.X
      End If
      FSideHem.Y = 0

      'if the side seam is a box pleat
      If udtStyle.SsBoxPleat Then
        DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
      Else
        AddLineBP(FSideHip, FSideHem)
      End If

      ' A positive HemlineTreatment gets a plain straight hem, and DrawHemline is used only when
      ' it is zero.
      If udtStyle.HemlineTreatment > 0 Then
        AddLineBP(FSideHem, CfHem)
      Else
        DrawHemline(FSideHem, CfHem)
      End If

      'get the length of the front hemline for length calculations
      gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

      'has center front pleat
      If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

      'draw seam allowance
      If udtSetting.SeamAll > 0 Then
        ' A straight front hemline is drawn before AddSeams, but only when seam allowance is on
        ' and there is no hem treatment.
        If udtStyleText.HemlineTreatment = "None" Then
          DrawStraightFrontHemline(FSideHem)
        End If
        AddSeams(108, colLFront, True)
      End If

      ' The label goes six units left of the origin and four below the side hip.
      dpP0.X = 0 - 6
      dpP0.Y = FSideHip.Y - 4
      gsPieceName = "Skirt Front"
      DrawStyleText(dpP0, 108)
    Catch ex As Exception
      Dim sCurrentMethod As String = MethodBase.GetCurrentMethod.Name
      GeneralError(sCurrentMethod, ex)
    End Try
  End Sub
  ''' <summary>
  ''' This routine has no error handler, so unlike the front, an exception here propagates to its
  ''' caller.
  ''' </summary>
  Friend Sub StraightDartedYokeSkirtBack()
    Dim Gore As Double
    Dim CbYokePt As Point2d

    GetLayer(iLayerNum, colLayerColor, 2)

    'get the cb waist, hipline and stitching line
    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

    ' Asymmetrical styles use half of HipDepth less CfDrop, e.g. (8 − 2) / 2 = 3; other styles use
    ' the same cap as the front.
    If udtStyleText.LStyle = "Asymmetrical" Then
      Gore = ((udtSetting.HipDepth - udtSetting.CfDrop) / 2)
    Else
      If udtSetting.LYokeDepth >= udtSetting.HipDepth Then
        Gore = udtSetting.HipDepth - 1
      Else
        Gore = udtSetting.LYokeDepth
      End If
    End If

    dpP1.X = BSideHip.X
    dpP1.Y = BSideHip.Y + 0.25
    ' This is the same arc-then-flatten step as the front, leaving BSideWaist on the horizontal
    ' line Gore below the CB waist.
    LocatePtArc(BSideWaist, dpP1, BSideHip, Gore, BSideWaist)
    BSideWaist.Y = CbWaistPt.Y - Gore

    CbYokePt.X = CbWaistPt.X
    CbYokePt.Y = CbWaistPt.Y - Gore

    'Get cb hem by locating the center of the circle from the side seam at a distance of
    'hip end to cb / cf hem
    'locate the center of the circle
    CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

    SkirtBackSeams(CbYokePt, CbHem)

    ' dpP1 is set again to the mid-hip point, so the arc does not depend on what it held after the
    ' calls in between.
    dpP1.X = BSideHip.X
    dpP1.Y = BSideHip.Y + 0.25

    AddLineBP(CbYokePt, BSideWaist)
    gdBYokeLength = LINELENGTH(CbYokePt, BSideWaist)
    AddArcBP(BSideWaist, dpP1, BSideHip)

    If udtStyle.HemlineSweep = 3 Then
      ' The back flare moves the side hem one unit toward −X, mirroring the front's +1.
      BSideHem.X = BSideHip.X - 1
    Else
      BSideHem.X = BSideHip.X
    End If
    BSideHem.Y = 0

    If udtStyle.SsBoxPleat Then
      DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
    Else
      AddLineBP(BSideHip, BSideHem)
    End If

    FilledRectangleMarking(BSideHip)

    'draw in the cb hemlegs
    If udtStyle.HemlineTreatment > 0 Then
      AddLineBP(BSideHem, CbHem)
    Else
      DrawHemline(BSideHem, CbHem)
    End If

    'get the length of the back hemline for length calculations
    gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt


    'draw sa
    If udtSetting.SeamAll > 0 Then
      If udtStyleText.HemlineTreatment = "None" Then
        DrawStraightBackHemline(BSideHem)
      End If
      AddSeams(112, colLBack, True)
    End If

    Select Case giGarmentType
      Case 3, 16
        ' A back kick pleat needs no hem treatment and BKickPleat set, and the closure test
        ' depends on the garment type: BClosure 1 for types 3 and 16, LClosure 4 otherwise.
        If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
          DrawBackKickPleat(0)
        End If
      Case Else
        If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
          DrawBackKickPleat(0)
        End If
    End Select

    ' The label is placed two units inside the CB line at −gdBodyWidth.
    dpP0.X = 0 - (gdBodyWidth - 2)
    dpP0.Y = BSideHip.Y - 4
    gsPieceName = "Skirt Back"
    DrawText(dpP0, 112)
    GetSeparatePiecesBackOffset(dpP0)
    SeparatePieces(112, dpP0)


    ' SkirtYokedWaistline gets the same Gore depth and runs last, after gdBYokeLength has been
    ' stored; asymmetrical styles skip it.
    If udtStyleText.LStyle <> "Asymmetrical" Then SkirtYokedWaistline(Gore)

  End Sub

  Friend Sub ChevronSkirtFront()
    Dim Tier1SeamLen As Point2d
    Dim Tier2SeamLen As Point2d
    Dim Tier3SeamLen As Point2d


    GetLayer(iLayerNum, colLayerColor, 1)

    GetHip(FHip, BHip)

    'find the cf & cb waist points
    CfWaistPt.X = 0
    ' The CF waist sits 4 below the side waist, which gives the band its slant; FinLength 24 with
    ' LYokeDepth 4 puts the side at Y 20 and the CF at 16.
    CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth - 4
    FSideWaist.X = 0 - (FHip)
    FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth

    ' The divisors 1.5, 1.335 and 1.25 leave a band of about 1/3, 1/4 or 1/5 of the side height.
    ' With side Y 20 and two tiers, Tier3 is at 14.98 and Tier1 at 10.98, a band ≈5.02 deep with
    ' the same 4-unit drop at CF. Other NumTiers values leave the tier points at the origin.
    Select Case udtStyle.NumTiers
      Case 1
        CfHem.X = 0
        CfHem.Y = FSideWaist.Y - 4
        Tier1SeamLen.X = 0
        Tier1SeamLen.Y = (FSideWaist.Y / 1.5) - 4
        Tier2SeamLen.X = 0 - (FHip)
        Tier2SeamLen.Y = FSideWaist.Y
        Tier3SeamLen.X = 0 - (FHip)
        Tier3SeamLen.Y = FSideWaist.Y / 1.5

      Case 2
        CfHem.X = 0
        CfHem.Y = FSideWaist.Y - 4
        Tier1SeamLen.X = 0
        Tier1SeamLen.Y = (FSideWaist.Y / 1.335) - 4
        Tier2SeamLen.X = 0 - (FHip)
        Tier2SeamLen.Y = FSideWaist.Y
        Tier3SeamLen.X = 0 - (FHip)
        Tier3SeamLen.Y = FSideWaist.Y / 1.335

      Case 3
        CfHem.X = 0
        CfHem.Y = FSideWaist.Y - 4
        Tier1SeamLen.X = 0
        Tier1SeamLen.Y = (FSideWaist.Y / 1.25) - 4
        Tier2SeamLen.X = 0 - (FHip)
        Tier2SeamLen.Y = FSideWaist.Y
        Tier3SeamLen.X = 0 - (FHip)
        Tier3SeamLen.Y = FSideWaist.Y / 1.25
    End Select

    ' Closures 0, 4 and 5 make the CF edge a fold: DrawCF draws it, and the entity gets
    ' mirror-line data.
    Select Case udtStyle.LClosure
      Case 0, 4, 5
        DrawCF(CfWaistPt, Tier1SeamLen)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)

      Case Else
        AddLineBP(CfWaistPt, Tier1SeamLen)
    End Select

    AddLineBP(FSideWaist, CfWaistPt)

    ' The copy count, 2, 3 or 4 for one to three tiers, goes on the last entity added, which is
    ' the waist line from FSideWaist to CfWaistPt.
    Select Case udtStyle.NumTiers
      Case 1
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 2)
      Case 2
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)
      Case 3
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 4)
    End Select

    ' These lines close the band, running down the side to Tier3 and then back along the lower
    ' edge to Tier1 at CF.
    AddLineBP(FSideWaist, Tier3SeamLen)
    AddLineBP(Tier1SeamLen, Tier3SeamLen)

    If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)

    'write the text
    dpP0.X = 0 - 3
    dpP0.Y = CfWaistPt.Y - 0.25
    gsPieceName = "Skirt Front"
    DrawText(dpP0, 108)
    ' The cut label goes one and a half units below the piece name.
    dpP0.Y = dpP0.Y - 1.5

    ' The label reads Cut 3, 4 or 5, with On Fold only for closures 0, 4 and 5.
    Select Case udtStyle.NumTiers
      Case 1
        Select Case udtStyle.LClosure
          Case 0, 4, 5 : gsPieceName = "Cut 3 On Fold"
          Case Else : gsPieceName = "Cut 3"
        End Select
      Case 2
        Select Case udtStyle.LClosure
          Case 0, 4, 5 : gsPieceName = "Cut 4 On Fold"
          Case Else : gsPieceName = "Cut 4"
        End Select
      Case 3
        Select Case udtStyle.LClosure
          Case 0, 4, 5 : gsPieceName = "Cut 5 On Fold"
          Case Else : gsPieceName = "Cut 5"
        End Select
    End Select

    DrawTextToAngle(dpP0, 0)

    ' The front draws the back itself, so a caller needs only ChevronSkirtFront.
    ChevronSkirtBack()
  End Sub

  Friend Sub ChevronSkirtBack()

    Dim Tier1SeamLen As Point2d
    Dim Tier2SeamLen As Point2d
    Dim Tier3SeamLen As Point2d

    GetLayer(iLayerNum, colLayerColor, 2)

    GetHip(FHip, BHip)

    'first do the cb waist
    CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth - 4

    'get the side seam waist point
    BSideWaist.X = 0 - (gdBodyWidth - BHip)
    ' The side sits at −(gdBodyWidth − BHip) and the CB at −gdBodyWidth, so the back is BHip wide;
    ' gdBodyWidth 20 with BHip 9.5 gives −10.5 and −20.
    BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth

    'find the cf & cb waist points
    Select Case udtStyle.NumTiers
      ' The same divisors and 4-unit drop as the front set the back band's depth for each tier
      ' count.
      Case 1
        CbWaistPt.X = 0 - gdBodyWidth
        CbHem.X = 0 - gdBodyWidth
        CbHem.Y = BSideWaist.Y - 4
        Tier1SeamLen.X = 0 - gdBodyWidth
        Tier1SeamLen.Y = (BSideWaist.Y / 1.5) - 4
        Tier2SeamLen.X = 0 - (gdBodyWidth - BHip)
        Tier2SeamLen.Y = BSideWaist.Y
        Tier3SeamLen.X = 0 - (gdBodyWidth - BHip)
        Tier3SeamLen.Y = BSideWaist.Y / 1.5
      Case 2
        CbWaistPt.X = 0 - gdBodyWidth
        CbHem.X = 0 - gdBodyWidth
        CbHem.Y = BSideWaist.Y - 4
        Tier1SeamLen.X = 0 - gdBodyWidth
        Tier1SeamLen.Y = (BSideWaist.Y / 1.335) - 4
        Tier2SeamLen.X = 0 - (gdBodyWidth - BHip)
        Tier2SeamLen.Y = BSideWaist.Y
        Tier3SeamLen.X = 0 - (gdBodyWidth - BHip)
        Tier3SeamLen.Y = BSideWaist.Y / 1.335

      Case 3
        CbWaistPt.X = 0 - gdBodyWidth
        CbHem.X = 0 - gdBodyWidth
        CbHem.Y = BSideWaist.Y - 4
        Tier1SeamLen.X = 0 - gdBodyWidth
        Tier1SeamLen.Y = (BSideWaist.Y / 1.25) - 4
        Tier2SeamLen.X = 0 - (gdBodyWidth - BHip)
        Tier2SeamLen.Y = BSideWaist.Y
        Tier3SeamLen.X = 0 - (gdBodyWidth - BHip)
        Tier3SeamLen.Y = BSideWaist.Y / 1.25
    End Select

    ' Only closure 4 gets a plain line here, and every other closure is a fold with mirror data,
    ' so closure 4 folds the front but not the back.
    Select Case udtStyle.LClosure
      Case 4 : AddLineBP(CbWaistPt, Tier1SeamLen)
      Case Else : DrawCB(CbWaistPt, Tier1SeamLen)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)
    End Select

    ' This waist line is the last entity added and receives the copy count below.
    AddLineBP(BSideWaist, CbWaistPt)

    ' Back copy counts are 2, 3 or 4 for one to three tiers, as the front's.
    Select Case udtStyle.NumTiers
      Case 1
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 2)

      Case 2
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)

      Case 3
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 4)
    End Select

    AddLineBP(BSideWaist, Tier3SeamLen)
    AddLineBP(Tier1SeamLen, Tier3SeamLen)

    If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, False)

    dpP0.X = 0 - (gdBodyWidth - 2)
    dpP0.Y = CbWaistPt.Y - 0.25
    gsPieceName = "Skirt Back"
    DrawText(dpP0, 112)
    dpP0.Y = dpP0.Y - 1.5

    ' The labels follow the same fold rule as the CB edge above.
    Select Case udtStyle.NumTiers
      Case 1
        Select Case udtStyle.LClosure
          Case 4 : gsPieceName = "Cut 3"
          Case Else : gsPieceName = "Cut 3 On Fold"
        End Select
      Case 2
        Select Case udtStyle.LClosure
          Case 4 : gsPieceName = "Cut 4"
          Case Else : gsPieceName = "Cut 4 On Fold"
        End Select
      Case 3
        Select Case udtStyle.LClosure
          Case 4 : gsPieceName = "Cut 5"
          Case Else : gsPieceName = "Cut 5 On Fold"
        End Select
    End Select
    DrawTextToAngle(dpP0, 0)
    ' Only the back piece is moved by SeparatePieces; the front stays where it was drawn.
    GetSeparatePiecesBackOffset(dpP0)
    SeparatePieces(112, dpP0)

  End Sub

End Module
