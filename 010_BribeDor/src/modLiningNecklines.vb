' Draws the lining's necklines and centre-back pieces into the active CAD drawing. LiningNecklines
' first gets the front and back extensions and the neckline and shoulder points. It then draws the
' front neckline and centre front, next the back neckline, and last the centre back. The two back
' routines here switch layer and colour and end by setting layer 129 with the front facing colour.
' The module-level points are shared scratch, overwritten by each step that uses them. Back pieces
' lie at negative X, and lower points on a piece have smaller Y, with the hem at the finished
' length.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.Common
Imports BribeDor.modConvertXData
Imports BribeDor.modLayerConstants
Module modLiningNecklines
  ''' <summary>
  ''' Scratch points reused across the drawing steps; nothing in them carries over meaningfully
  ''' between routines.
  ''' </summary>
  Dim dpP0 As Point2d
  Dim dpP1 As Point2d
  Dim dpP2 As Point2d
  Dim Int1 As Point2d
  Dim BNeckPt As Point2d
  Dim P2 As Point2d
  Dim P3 As Point2d
  ''' <summary>
  ''' Filled by GetExtensions, but DrawLiningBackNeckline sets BExtension to 0 before using it.
  ''' </summary>
  Dim FExtension As Double
  Dim BExtension As Double
  ''' <summary>
  ''' Arc length from centre back to the left back dart, later added into gdBNeckLength.
  ''' </summary>
  Dim LegLength As Double
   Dim bReturnVal As Boolean
   Friend Sub LiningNecklines(FinLength As Double, BackFinLength As Double, HemAllowance As Double)
    GetExtensions(FExtension, BExtension)
    CalcNeckline()
    CalcNeckShoulderPoints()
    DrawFrontNeckline(FinLength - udtSetting.CfExtension, 129, colFacingFront)
    DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 129, colFacingFront)
    ' The chart's Cb goes as a copy: the routine lowers its Cb, which must not change the measurement.
    DrawLiningBackNeckline((udtMeas.Cb), BackFinLength - udtSetting.CbExtension)
    ' Runs after the back neckline, which for torso darts has already copied its neck point into
    ' gdpBNeckPt.
    DrawLiningCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance)
  End Sub
  Friend Sub DrawLiningCenterBack(BackFinLength As Double, HemAllowance As Double)
    Dim dpCbNeckpt As Point2d
    Dim ptReturn As Point2d
    Dim PleatWidth As Double
    gActiveCAD.SetLayer(-1, 178)
    gActiveCAD.SetColor(-1, colFacingSideBack)
    Call GetCbNeckPoint(dpCbNeckpt)
    PleatWidth = udtSetting.PleatWidth
    ' The mirror line spans SeamAll above the centre-back neck point to FacingWidth plus SeamAll
    ' below it; neck Y 20, SeamAll 0.5 and FacingWidth 3 give 20.5 down to 16.5.
    dpP0.X = dpCbNeckpt.X
    dpP0.Y = dpCbNeckpt.Y + udtSetting.SeamAll
    dpP1.X = dpCbNeckpt.X
    dpP1.Y = dpCbNeckpt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
    Call DrawCB(dpP0, dpP1)
    ' The line is tagged as the mirror line through XData only when the CAD reports a last entity.
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If bReturnVal = True Then
      Call SetMirrorLineXData(glEHandle0)
    End If
    gActiveCAD.SetLayer(-1, 139)
    gActiveCAD.SetColor(-1, colFacingBack)
    ' A kick pleat gets just the centre-back line from hem to facing bottom; otherwise the pleat
    ' extension is boxed out to X = -(gdBodyWidth + PleatWidth).
    If udtStyle.BKickPleat = True Then
      dpP0.X = dpCbNeckpt.X
      dpP0.Y = BackFinLength
      dpP1.X = dpCbNeckpt.X
      dpP1.Y = dpCbNeckpt.Y - udtSetting.FacingWidth
      Call AddLineBP(dpP0, dpP1)
    Else
      dpP0.X = dpCbNeckpt.X
      dpP0.Y = BackFinLength
      dpP1.X = dpCbNeckpt.X
      dpP1.Y = dpCbNeckpt.Y - udtSetting.FacingWidth
      Call DrawCB(dpP0, dpP1) 'draw line at cb 
      ' Body width 10 and pleat width 1 put the pleat's outer edge at X -11; ptReturn keeps the
      ' box's top outer corner as the start of the markings.
      ptReturn.X = -(gdBodyWidth + PleatWidth)
      ptReturn.Y = dpCbNeckpt.Y - udtSetting.FacingWidth
      dpP0.X = dpCbNeckpt.X
      dpP0.Y = dpCbNeckpt.Y - udtSetting.FacingWidth
      dpP1.X = -(gdBodyWidth + PleatWidth)
      dpP1.Y = dpCbNeckpt.Y - udtSetting.FacingWidth
      Call AddLineBP(dpP0, dpP1)
      dpP1.X = ptReturn.X
      dpP1.Y = BackFinLength
      Call DrawMarkings(ptReturn, dpP1)
      dpP0.X = -(gdBodyWidth + PleatWidth)
      dpP0.Y = dpCbNeckpt.Y - udtSetting.FacingWidth
      dpP1.X = -(gdBodyWidth + PleatWidth)
      dpP1.Y = BackFinLength
      Call AddLineBP(dpP0, dpP1)
      dpP0.X = dpCbNeckpt.X
      dpP0.Y = BackFinLength
      dpP1.X = -(gdBodyWidth + PleatWidth)
      dpP1.Y = BackFinLength
      If udtStyleText.HemlineTreatment = "None" Then
        Call DrawHemline(dpP0, dpP1)
      Else
        Call AddLineBP(dpP0, dpP1)
      End If
      ' Hem allowance lines appear only when SeamAll is above zero; HemShape 2, and treatments
      ' other than None or Godet, get a single centre-back segment HemAllowance long.
      If udtSetting.SeamAll > 0 Then
        If udtStyle.HemShape = 2 Then
          dpP0.X = dpCbNeckpt.X
          dpP0.Y = BackFinLength
          dpP1.X = dpCbNeckpt.X
          dpP1.Y = BackFinLength - HemAllowance
          Call DrawHemlineSeam(dpP0, dpP1)
        Else
          If udtStyleText.HemlineTreatment = "None" Or udtStyleText.HemlineTreatment = "Godet" Then
            ' For None or Godet the allowance box reaches SeamAll past the pleat edge, X -11.5
            ' with the numbers above, and closes HemAllowance below the hem.
            dpP0.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
            dpP0.Y = BackFinLength
            dpP1.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
            dpP1.Y = BackFinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = dpCbNeckpt.X
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
            dpP1.Y = BackFinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
          Else
            dpP0.X = dpCbNeckpt.X
            dpP0.Y = BackFinLength
            dpP1.X = dpCbNeckpt.X
            dpP1.Y = BackFinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
          End If
        End If
      End If
    End If
    ' Back to the layer and colour used for the front pieces.
    gActiveCAD.SetLayer(-1, 129)
    gActiveCAD.SetColor(-1, colFacingFront)
  End Sub
  ''' <summary>
  ''' Draws the back lining neckline from centre back at a lowered Cb to the back neck point.
  ''' udtStyle.BNeckline chooses the shape, and the dart and closure settings choose its variants.
  ''' Cb is ByRef and lowered here, so callers pass a copy.
  ''' </summary>
  Friend Sub DrawLiningBackNeckline(ByRef Cb As Double, ByRef BackFinLength As Double)

    gActiveCAD.SetLayer(-1, 178)
    gActiveCAD.SetColor(-1, colFacingSideBack)
    BNeckPt.X = gdpBNeckPt.X
    BNeckPt.Y = gdpBNeckPt.Y
    Dim PleatPosition As Double
    Dim ptReturn As Point2d
    Dim ptReturn1 As Point2d
    PleatPosition = udtSetting.BTorsoDartPosition
    ' With BExtension at zero, every -(gdBodyWidth + BExtension) below lies on the plain
    ' body-width line.
    BExtension = 0
    Select Case udtStyle.BDarts 'check darts for back neckline position
      Case 2 'torso back neckline darts
        dpP0.X = -(gdBodyWidth - PleatPosition)
        dpP0.Y = 0
        ' BNeckPt goes to the dart routine, then is copied into gdpBNeckPt so the global matches
        ' the point it leaves.
        Call CalcBackNecklineDarts(dpP0, Cb, BNeckPt)
        gdpBNeckPt.X = BNeckPt.X
        gdpBNeckPt.Y = BNeckPt.Y
      Case 4 'center back neckline darts
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = 0
        Call CalcBackCenterDarts(Cb, BNeckPt)
      Case Else
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
    End Select
    ' BNeckline values with no Case draw no neckline, though layer and colour are still reset.
    Select Case udtStyle.BNeckline
      Case 1       'boatneck 
        ' Boatneck lowers Cb by the full neck depth with no check against the hem.
        Cb = Cb - udtSetting.BNeckDepth 'find Cb
        Select Case udtStyle.BDarts

          Case 2 'torso neck darts
            ' With torso darts the neckline splits at the dart: one arc from centre back to the
            ' left dart and one from the right dart to the neck point. gdBNeckLength sums only
            ' these two, so the dart opening is left out.
            dpP0.X = -gdBodyWidth
            dpP0.Y = Cb
            dpP1.X = -(gdBodyWidth - 0.5)  'draw arc to left dart
            dpP1.Y = Cb
            Call AddArcBP(dpP0, dpP1, gdpLeftBackDt)
            LegLength = LENGTHOFARC(dpP0, dpP1, gdpLeftBackDt)
            ' The right arc's middle point comes from Locate, right dart toward neck at 0.25, and
            ' is then dropped 0.1.
            Call Locate(gdpRightBackDt, BNeckPt, 0.25, ptReturn)
            ptReturn.Y = ptReturn.Y - 0.1
            Call AddArcBP(gdpRightBackDt, ptReturn, BNeckPt) 'draw arc to right dart
            Call DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
            Call DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
            Call TrueBackShoulderDart()
            gdBNeckLength = LENGTHOFARC(gdpRightBackDt, ptReturn, BNeckPt) + LegLength
          Case Else 'center back neck darts
            dpP0.X = -gdBodyWidth
            dpP0.Y = Cb
            dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
            dpP1.Y = Cb + udtSetting.BNeckHeight
            Call AddArcBP(dpP0, dpP1, BNeckPt)
        End Select

      Case 2       'slope
        ' A depth reaching below the hem is replaced by Cb one unit above BackFinLength; Cb 20,
        ' depth 6 and BackFinLength 16 give 14, under 16, so Cb becomes 17.
        If Cb - udtSetting.BNeckDepth < BackFinLength Then
          Cb = BackFinLength + 1
        Else
          Cb = Cb - udtSetting.BNeckDepth
        End If
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = Cb
        ' The curve ends at a knee set from the neck point's X less 0.6875 and from 1.8125 above
        ' Cb, each shifted by the width and height settings; a straight line then joins the knee
        ' to the neck point.
        dpP2.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP2.Y = Cb + 1.8125 + udtSetting.BNeckHeight
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP0.Y = Cb + 1.8125 + udtSetting.BNeckHeight
        Call AddLineBP(dpP0, BNeckPt)
      Case 3           'sweetheart/strapless
        If Cb - udtSetting.BNeckDepth < BackFinLength Then
          Cb = BackFinLength + 1
        Else
          Cb = Cb - udtSetting.BNeckDepth
        End If
        Select Case udtStyle.UClosure
          ' These closures get one straight neckline, plus, with seam allowance, a parallel
          ' allowance line closed back to centre back.
          Case 0, 1, 2, 3, 5, 7, 10 ' sweetheart and zipper, bkbutton, hook and loop

            dpP0.X = -gdBodyWidth
            dpP0.Y = Cb
            Call DrawCF(dpP0, BNeckPt)
            If udtSetting.SeamAll > 0 Then
              ' Both neckline ends are stepped in by SeamAll and turned off it by SeamAll in
              ' opposite directions, giving the two ends of the offset seam line.
              Call Locate(dpP0, gdpBNeckPt, udtSetting.SeamAll, ptReturn)
              Call LinePt(dpP0, ptReturn, udtSetting.SeamAll, gdRAngle, ptReturn)
              Call Locate(gdpBNeckPt, dpP0, udtSetting.SeamAll, ptReturn1)
              Call LinePt(gdpBNeckPt, ptReturn1, udtSetting.SeamAll, -gdRAngle, ptReturn1)
              dpP0.X = -(gdBodyWidth + BExtension)  'horiz line at Cb
              dpP0.Y = Cb
              dpP1.X = -(gdBodyWidth + BExtension) 'vert line at skirt ext
              dpP1.Y = 0
              ' The offset line is cut at the vertical centre-back line, giving Int1 where the
              ' allowance meets centre back.
              Call FindInt(ptReturn, ptReturn1, dpP0, dpP1, Int1)
              Call DrawCB(ptReturn1, Int1)
              dpP0.X = -(gdBodyWidth + BExtension)  'horiz line at Cb
              dpP0.Y = Cb
              Call DrawCB(dpP0, Int1)
              ' Locate with -SeamAll from ptReturn1 gives a point joined to ptReturn1, and a
              ' SeamAll perpendicular from LinePt then squares off the neck end of the allowance.
              Call Locate(ptReturn1, ptReturn, -udtSetting.SeamAll, ptReturn)
              Call DrawCB(ptReturn1, ptReturn)
              Call LinePt(ptReturn, ptReturn1, udtSetting.SeamAll, gdRAngle, ptReturn1)
              Call DrawCB(ptReturn, ptReturn1)

            End If
          Case Else
            dpP0.X = -(gdBodyWidth + BExtension)
            dpP0.Y = Cb
            Call AddLineBP(dpP0, BNeckPt)
        End Select
      Case 4         'boatneck and overlap
        ' Unlike slope, sweetheart and square, this case lowers Cb without the hem clamp.
        Cb = Cb - udtSetting.BNeckDepth 'find Cb
        Select Case udtStyle.UClosure
          Case 0, 1, 2, 3, 5, 7, 10
            dpP0.X = -(gdBodyWidth + BExtension)
            dpP0.Y = Cb
            dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
            dpP1.Y = Cb + 0.25 + udtSetting.BNeckHeight
            Call DrawArcMarkings(dpP0, dpP1, BNeckPt)
            If udtSetting.SeamAll > 0 Then
              dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
              dpP1.Y = Cb + 0.25 + udtSetting.BNeckHeight
              ' LocatePtArc takes P2 and P3 on the neckline arc at 3 and at 3 less SeamAll. P2 is
              ' then turned off that short chord by SeamAll to end the offset arc drawn from
              ' ptReturn1 to Int1.
              Call LocatePtArc(dpP0, dpP1, BNeckPt, 3, P2)
              Call LocatePtArc(dpP0, dpP1, BNeckPt, 3 - udtSetting.SeamAll, P3)
              Call LinePt(P2, P3, udtSetting.SeamAll, -gdRAngle, P2)
              Call Locate(dpP0, gdpBNeckPt, udtSetting.SeamAll, ptReturn)
              Call LinePt(dpP0, ptReturn, udtSetting.SeamAll, gdRAngle, ptReturn)
              Call Locate(gdpBNeckPt, dpP0, udtSetting.SeamAll, ptReturn1)
              Call LinePt(gdpBNeckPt, ptReturn1, udtSetting.SeamAll, -gdRAngle, ptReturn1)
              Int1.X = -(gdBodyWidth + BExtension)  'horiz line at Cb
              ' Int1 sits on centre back SeamAll above Cb, where the allowance arc meets centre
              ' back.
              Int1.Y = Cb + udtSetting.SeamAll
              dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
              dpP1.Y = Int1.Y + 0.25 + udtSetting.BNeckHeight
              Call DrawArcMarkings(ptReturn1, P2, Int1)
              dpP0.X = -(gdBodyWidth + BExtension)  'horiz line at Cb
              dpP0.Y = Cb
              Call DrawCB(dpP0, Int1)
              Call Locate(ptReturn1, ptReturn, -udtSetting.SeamAll, ptReturn)
              Call DrawCB(ptReturn1, ptReturn)
              Call LinePt(ptReturn, ptReturn1, udtSetting.SeamAll, gdRAngle, ptReturn1)
              Call DrawCB(ptReturn, ptReturn1)
            End If
          Case Else
            dpP0.X = -(gdBodyWidth + BExtension)
            dpP0.Y = Cb
            dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
            dpP1.Y = Cb + 0.25 + udtSetting.BNeckHeight
            Call AddArcBP(dpP0, dpP1, BNeckPt)
        End Select
      Case 6         ' no backbuttons
        ' This case leaves Cb at the passed value, so the arc starts at the unlowered centre-back
        ' height.
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = Cb
        Call AddArcBP(dpP0, dpP1, BNeckPt)
      Case 5         ' deb square 
        If Cb - udtSetting.BNeckDepth < BackFinLength Then
          Cb = BackFinLength + 1
        Else
          Cb = Cb - udtSetting.BNeckDepth
        End If
        ' Deb square is two straight lines meeting at a corner set from the neck point's X less 1
        ' and from Cb, each shifted by the width and height settings.
        dpP0.X = gdpBNeckPt.X - 1 + udtSetting.BNeckWidth
        dpP0.Y = Cb + udtSetting.BNeckHeight
        Call AddLineBP(dpP0, BNeckPt)
        dpP0.X = gdpBNeckPt.X - 1 + udtSetting.BNeckWidth
        dpP0.Y = Cb + udtSetting.BNeckHeight
        dpP1.X = -gdBodyWidth
        dpP1.Y = Cb
        Call AddLineBP(dpP0, dpP1)
    End Select
    ' Leaves the front facing layer and colour active for whatever draws next.
    gActiveCAD.SetLayer(-1, 129)
    gActiveCAD.SetColor(-1, colFacingFront)
  End Sub
End Module
