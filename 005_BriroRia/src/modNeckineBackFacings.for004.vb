' modNeckineBackFacings routines of modNeckineBackFacings.vb that 004 also compile (linked).

Partial Module modNeckineBackFacings

    ''' <summary>
    ''' Fills CbNeckPt and BExtension and calculates the neckline first, because every drawing call
    ''' below reads them. It then picks BackFinLength and draws the neckline, the centre back line,
    ''' the shoulder line, the upper and lower outside edges, the seams and the hem shape, in that
    ''' order.
    ''' </summary>
    Friend Sub BackNecklineFacings()

    GetCbNeckPoint(CbNeckPt)   ' gdpCbNeck -neckline.vb
    GetExtensions(FExtension, BExtension)        'labels.vb - part of neckline
    CalcNeckline()                            ' neckline.vb

    ' Closures 3, 4 and 100 with ULength 0, 1 or 4 take the negated FinLength, so FinLength 3
    ' gives -3. Other closures with those lengths give 0. Any other ULength takes RaiseWaist
    ' whatever the closure.
    Select Case udtStyle.BClosure
      Case 3, 4, 100
        Select Case udtStyle.ULength
          Case 0, 1, 4
            BackFinLength = -udtSetting.FinLength
          Case Else
            BackFinLength = udtSetting.RaiseWaist
        End Select
      Case Else
        Select Case udtStyle.ULength
          Case 0, 1, 4
            BackFinLength = 0
          Case Else
            BackFinLength = udtSetting.RaiseWaist
        End Select
    End Select

    HemAllowance = udtSetting.SeamAll
    ' The neckline, the centre back and both outside edges get the length less CbExtension. For
    ' example, FinLength 3 and CbExtension 1 on closure 3 give -4.
    DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 139, colFacingBack)
    DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, BExtension)
    ' Necklines 16 and 13 get no shoulder line here. DrawBackUpperOutsideEdge draws their side
    ' instead, from gdpBArmscyeInt or gdpBShldPt.
    If udtStyle.BNeckline <> 16 And udtStyle.BNeckline <> 13 Then
      DrawFacingBackShoulderLine()
    End If
    ' The upper edge must run before the lower edge. DrawBackLowerOutsideEdge reads BShoulderPt.X
    ' as this call leaves it, for necklines such as 28, 38, 39 and 43.
    DrawBackUpperOutsideEdge(CbNeckPt, BackFinLength - udtSetting.CbExtension)
    DrawBackLowerOutsideEdge(CbNeckPt, BackFinLength - udtSetting.CbExtension)
    ' Seams are added on layer 139 only when SeamAll is positive. A zero or negative allowance
    ' draws no seam lines.
    If udtSetting.SeamAll > 0 Then
      AddSeams(139, colFacingBack, True)
    End If

    ' The hem routines get BackFinLength without the CbExtension offset the edges used. For hem
    ' shapes 7 and 8, closure 3 takes DrawVBackHemShape and every other closure takes the zipper
    ' variant. Any other hem shape draws no hem here.
    Select Case udtStyle.HemShape
      Case 3, 4
        DrawStraightBackHemShape(BackFinLength)
      Case 7, 8
        If udtStyle.BClosure = 3 Then
          DrawVBackHemShape(BackFinLength)
        Else
          Call DrawVBackHemShapeForZipper(BackFinLength)

        End If
      Case Else

    End Select

  End Sub

  ''' <summary>
  ''' Draws the facing's shoulder segment. It first resets BNeckPt and BShoulderPt from gdpBNeckPt
  ''' and gdpBShldPt, then lets Locate write a shortened end back into BShoulderPt. The moved
  ''' BShoulderPt stays in place for the outside-edge routines that run later.
  ''' </summary>
  Friend Sub DrawFacingBackShoulderLine()

    gActiveCAD.SetLayer(-1, 139)
    gActiveCAD.SetColor(-1, colFacingBack)

    BNeckPt.X = gdpBNeckPt.X
    BNeckPt.Y = gdpBNeckPt.Y
    BShoulderPt.X = gdpBShldPt.X
    BShoulderPt.Y = gdpBShldPt.Y

    Select Case udtStyle.BDarts
      Case 100
        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = 0.0#
    End Select

    '... for Wholegarment Set the cnstFShoulderLnLength = gdBLegLength
    Select Case udtStyle.FNeckline
      ' FNeckline 20 is tested before BNeckline, so it uses gdBLegLength as the distance whatever
      ' the back neckline is.
      Case 20
        Call Locate(BNeckPt, BShoulderPt, gdBLegLength, BShoulderPt)
        Call AddLineBP(BNeckPt, BShoulderPt)
      Case Else
        Select Case udtStyle.BNeckline
          Case 10, 11
            ' Necklines 10 and 11 use one less than FacingWidth, so FacingWidth 3 gives a distance
            ' of 2.
            Call Locate(BNeckPt, BShoulderPt, udtSetting.FacingWidth - 1, BShoulderPt)
            Call AddLineBP(BShoulderPt, BNeckPt)
          Case Else
            ' Combo facings use gdFShLth as the distance instead of FacingWidth.
            If gbComboFacing = False Then
              Call Locate(BNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)
            Else
              Call Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
            End If
            Call AddLineBP(BShoulderPt, BNeckPt)
        End Select
    End Select

    ' Switches back to layer 129 and colFacingFront, so any drawing after this call lands on the
    ' front facing layer unless that code switches again.
    gActiveCAD.SetLayer(-1, 129)
    gActiveCAD.SetColor(-1, colFacingFront)

  End Sub

  ''' <summary>
  ''' CbNeckPt and BackFinLength are passed by value, so moving CbNeckPt to the waist below changes
  ''' only this call's copy.
  ''' </summary>
  Friend Sub DrawBackUpperOutsideEdge(ByVal CbNeckPt As Point2d, ByVal BackFinLength As Double)
    Dim BPt As Point2d, dpBtnP As Point2d

    ' Combo facings hand the whole edge to ComboSheathArmholeFacingBack. The return comes before
    ' this routine sets or restores any layer.
    If gbComboFacing Then
      '... back - shoulder to waistline  (call in Neckline module)
      Call ComboSheathArmholeFacingBack(139, colFacingBack)
      Exit Sub
    End If

    gActiveCAD.SetLayer(-1, 139)
    gActiveCAD.SetColor(-1, colFacingBack)

    ' ***  BShoulderPt was redefined in SleeveFacing for combo facings
    Select Case udtStyle.FNeckline
      Case 20
        '...  BNeckPt, BShoulderPt, are globals...
        '...  Full Front Neckline
        Call Locate(BNeckPt, BShoulderPt, gdBLegLength, BShoulderPt)
      Case Else
        Select Case udtStyle.BNeckline
          Case 10, 11
            Call Locate(BNeckPt, BShoulderPt, udtSetting.FacingWidth - 1, BShoulderPt)
          Case Else
            BShoulderPt.X = gdpBShldPt.X
            BShoulderPt.Y = gdpBShldPt.Y
            Call Locate(gdpBNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)
        End Select
    End Select

    '  *** Back Width  at base of facing
    '  ***... adding facingwidth for 1/2 closure
    Select Case udtStyle.BNeckline
      Case 26, 40
        ' dpBtnP is set only for necklines 26 and 40. For example, BNeckDepth 4, Cb 16 and
        ' ButtonWidth 0.5 give X = CbNeckPt.X + 6 and Y = 16 - 0.5 - 1.5 - 2 = 12.
        dpBtnP.X = CbNeckPt.X + (udtSetting.BNeckDepth + 2)
        dpBtnP.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - (udtSetting.BNeckDepth / 2.0#)
      Case 27, 39, 43
        CbNeckPt.X = gdpCbWaistPt.X
        CbNeckPt.Y = gdpCbWaistPt.Y
        BPt.X = BShoulderPt.X
        BPt.Y = CbNeckPt.Y - udtSetting.FacingWidth
      Case 7, 14, 22, 23, 24, 25, 28, 29, 30, 32, 35, 36, 37, 38, 44, 45
        CbNeckPt.X = gdpCbWaistPt.X
        CbNeckPt.Y = gdpCbWaistPt.Y
        BPt.X = BShoulderPt.X
        BPt.Y = BackFinLength
      Case Else
        Select Case udtStyle.BClosure
          Case 0, 1, 2, 100
            BPt.X = CbNeckPt.X + udtSetting.FacingWidth
            BPt.Y = CbNeckPt.Y - udtSetting.FacingWidth
          Case 3, 4
            BPt.X = CbNeckPt.X + udtSetting.FacingWidth
            BPt.Y = BackFinLength
        End Select
    End Select

    ' Necklines that appear in no case below, such as 8 or 9, draw no upper edge.
    Select Case udtStyle.BNeckline
      Case 13
        ' *** new landmarks on side of backfacing - see next case
        dpP0.X = gdpBShldPt.X - 1
        dpP0.Y = BPt.Y
        Call AddLineBP(gdpBShldPt, dpP0)
        Select Case udtStyle.BClosure
          Case 3, 100
            dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth - 1)
            dpP1.Y = BPt.Y
          Case Else
            dpP1.X = -(gdBodyWidth)
            dpP1.Y = BPt.Y
        End Select
        Call AddLineBP(dpP0, dpP1)
      Case 16
        '  ***  prosthetic armsycle intersection point
        dpP0.X = gdpBArmscyeInt.X
        dpP0.Y = BPt.Y
        Call AddLineBP(gdpBArmscyeInt, dpP0)
        Select Case udtStyle.BClosure
          Case 3, 100
            dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth - 1)
            dpP1.Y = BPt.Y
          Case Else
            dpP1.X = -(gdBodyWidth)
            dpP1.Y = BPt.Y
        End Select
        Call AddLineBP(dpP0, dpP1)
      Case 26, 40
        ' The arc is given BShoulderPt, a point 0.25 above dpBtnP, and dpBtnP.
        dpP0.X = dpBtnP.X
        dpP0.Y = dpBtnP.Y + 0.25
        Call AddArcBP(BShoulderPt, dpP0, dpBtnP)
      Case 46
        dpP1.X = gdpBSideWaist.X - 1
        dpP1.Y = gdpCbWaistPt.Y
        Call AddLineBP(BShoulderPt, dpP1)
      Case 4
        ' Neckline 4 takes its Y from gdpBNeckPt rather than CbNeckPt, half a unit and one
        ' FacingWidth below it.
        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
        dpP0.Y = gdpBNeckPt.Y - 0.5 - udtSetting.FacingWidth
        dpP1.X = dpP0.X + 0.25
        dpP1.Y = dpP0.Y
        Call AddArcBP(dpP0, dpP1, BShoulderPt)
      Case 10, 11
        dpP1.X = -gdBodyWidth + udtSetting.FacingWidth
        dpP1.Y = BPt.Y
        Call AddLineBP(BShoulderPt, dpP1)
      Case 38
        dpP0.X = BShoulderPt.X
        dpP0.Y = BPt.Y
        Call AddLineBP(dpP0, BShoulderPt)
      Case 2, 3, 5, 6, 18, 31, 33, 34, 41, 42
        ' The start sits one unit beyond FacingWidth from centre back, which matches the base line
        ' DrawBackLowerOutsideEdge draws for the same necklines.
        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
        Call AddLineBP(dpP0, BShoulderPt)
      Case 7, 14, 22, 23, 24, 25, 27, 28, 29, 30, 32, 35, 36, 37, 39, 43, 44, 45
        Call AddLineBP(BPt, BShoulderPt)
      Case 1, 17
        Select Case udtStyle.BDarts
          Case 100
            ' With BDarts 100, the arc starts FacingWidth along the line from gdpCbNeck toward
            ' gdpRightBackDt.
            Call Locate(gdpCbNeck, gdpRightBackDt, udtSetting.FacingWidth, dpP0)
            dpP1.X = dpP0.X + 0.5
            dpP1.Y = dpP0.Y - 0.1
            Call AddArcBP(dpP0, dpP1, BShoulderPt)
          Case Else
            Select Case udtStyle.BClosure
              Case 3, 4, 100
                dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = (dpP0.X + 0.25)
                dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
              Case Else
                dpP0.X = CbNeckPt.X
                dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = (dpP0.X + 0.25)
                dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
            End Select
            Call AddArcBP(dpP0, dpP1, BShoulderPt)
        End Select
    End Select

    gActiveCAD.SetLayer(-1, 129)
    gActiveCAD.SetColor(-1, colFacingFront)

  End Sub

  ''' <summary>
  ''' TPt is the centre-back end of the facing's base. This routine has no combo-facing exit, so it
  ''' always draws on layer 139. It reads BShoulderPt as DrawBackUpperOutsideEdge left it.
  ''' </summary>
  Friend Sub DrawBackLowerOutsideEdge(ByVal CbNeckPt As Point2d, ByVal BackFinLength As Double)
    Dim TPt As Point2d, dpBtnP As Point2d
    ' ** Bottom edge of Center Back Facing

    ' *** for "Combo" sheath and facing
    '  previous definition of Back Facing from waist to shoulder change in DrawBackUpperOutsideEdge
    gActiveCAD.SetLayer(-1, 139)
    gActiveCAD.SetColor(-1, colFacingBack)

    Select Case udtStyle.BNeckline
      ' Neckline 26 always uses BackFinLength. Neckline 40 falls in the next case, where the
      ' closure decides the height.
      Case 26
        '  *** Back Width  at base of facing
        CbNeckPt.X = gdpCbWaistPt.X
        CbNeckPt.Y = gdpCbWaistPt.Y
        TPt.X = CbNeckPt.X
        TPt.Y = BackFinLength
        dpBtnP.X = CbNeckPt.X + (udtSetting.BNeckDepth + 2)
        dpBtnP.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - (udtSetting.BNeckDepth / 2.0#)
      Case 27, 39, 40, 43
        '  *** Back Width  at base of facing
        CbNeckPt.X = gdpCbWaistPt.X
        CbNeckPt.Y = gdpCbWaistPt.Y
        TPt.X = CbNeckPt.X
        Select Case udtStyle.BClosure
          Case 0, 1, 2, 100
            TPt.Y = CbNeckPt.Y - udtSetting.FacingWidth
          Case 3, 4
            TPt.Y = BackFinLength
        End Select
        dpBtnP.X = CbNeckPt.X + (udtSetting.BNeckDepth + 2)
        dpBtnP.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - (udtSetting.BNeckDepth / 2.0#)
      Case 45, 46
        '  *** Back Width  at base of facing
        TPt.X = CbNeckPt.X
        TPt.Y = BackFinLength
      Case 22, 23, 30
        '  *** Back Width  at base of facing
        CbNeckPt.X = gdpCbWaistPt.X
        CbNeckPt.Y = gdpCbWaistPt.Y
        TPt.X = CbNeckPt.X
        TPt.Y = BackFinLength
      Case 7, 14, 24, 25, 28, 29, 32, 35, 36, 37, 38, 44
        '  *** Back Width  at base of facing
        CbNeckPt.X = CbNeckPt.X
        CbNeckPt.Y = gdpCbWaistPt.Y
        TPt.X = CbNeckPt.X
        TPt.Y = BackFinLength
      Case Else
        '  *** Back Width  at base of facing
        Select Case udtStyle.BClosure
          Case 0, 1, 2, 100
            TPt.X = CbNeckPt.X
            TPt.Y = CbNeckPt.Y - udtSetting.FacingWidth
          Case 3, 4
            TPt.X = CbNeckPt.X
            TPt.Y = BackFinLength
        End Select
    End Select
    '  *** modified to horizontal Back Edge for various closures - only for sheath
    Select Case udtStyle.BClosure
      Case 0, 1, 2
        Select Case udtStyle.BNeckline
          Case 2, 3, 5, 6, 18, 31, 33, 34, 41, 42
            dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1
            dpP1.Y = TPt.Y
            Call AddLineBP(TPt, dpP1)
          Case 28
            dpP0.X = BShoulderPt.X
            dpP0.Y = TPt.Y
            dpP1.X = CbNeckPt.X
            dpP1.Y = TPt.Y
            Call AddLineBP(dpP0, dpP1)
          Case 46
            dpP0.X = gdpBSideWaist.X - 1
            dpP0.Y = gdpCbWaistPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = TPt.Y
            Call AddLineBP(dpP0, dpP1)
            Call AddLineBP(TPt, dpP1)
          ' Draws a drop from dpBtnP to the base height, then joins that point back to TPt.
          Case 26, 40    're-do shape of base of CB Facing
            '  CBFacing At Base of button extension
            dpP0.X = dpBtnP.X
            dpP0.Y = TPt.Y
            Call AddLineBP(dpBtnP, dpP0)
            Call AddLineBP(TPt, dpP0)
          Case 7, 14, 22, 23, 24, 25, 27, 29, 30, 32, 35, 36, 37, 38, 39, 43, 44, 45
            dpP1.X = BShoulderPt.X
            dpP1.Y = TPt.Y
            Call AddLineBP(TPt, dpP1)
          Case 4, 10, 11
            dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
            dpP1.Y = TPt.Y
            Call AddLineBP(TPt, dpP1)
        End Select
      Case Else
        Select Case udtStyle.BNeckline
          Case 46
            dpP0.X = gdpBSideWaist.X - 1
            dpP0.Y = gdpCbWaistPt.Y
            dpP1.X = gdpBSideWaist.X - 1
            dpP1.Y = TPt.Y
            Call AddLineBP(dpP0, dpP1)
            dpP1.X = gdpBSideWaist.X - 1
            dpP1.Y = TPt.Y
            Call AddLineBP(TPt, dpP1)
          Case 26, 40   'shape
            '  CBFacing At Base of button extension
            dpP0.X = dpBtnP.X
            dpP0.Y = TPt.Y
            Call AddLineBP(dpBtnP, dpP0)
            Call AddLineBP(TPt, dpP0)
          Case 7, 14, 25, 27, 28, 29, 30, 32, 35, 36, 37
            dpP0.X = BShoulderPt.X
            dpP0.Y = TPt.Y
            Call AddLineBP(dpP0, TPt)
          Case 39, 43
            dpP0.X = BShoulderPt.X
            dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
            dpP1.X = BShoulderPt.X
            dpP1.Y = TPt.Y
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = BShoulderPt.X
            dpP0.Y = TPt.Y
            Call AddLineBP(dpP0, TPt)
          Case 1, 4, 10, 11, 17, 18
            ' Closure 3 with hem shape 7 or 8 draws nothing here. That is the same combination
            ' that BackNecklineFacings sends to DrawVBackHemShape.
            If udtStyle.BClosure = 3 And (udtStyle.HemShape = 7 Or udtStyle.HemShape = 8) Then
            Else
              ' Draws a vertical at FacingWidth from the facing base down to TPt, then a line
              ' across past centre back by BExtension. For example, CbNeckPt.X 0, FacingWidth 3
              ' and BExtension 0.75 run from X 3 to X -0.75.
              dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
              dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
              dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
              dpP1.Y = TPt.Y
              Call AddLineBP(dpP0, dpP1)
              dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
              dpP0.Y = TPt.Y
              dpP1.X = CbNeckPt.X - BExtension
              dpP1.Y = TPt.Y
              Call AddLineBP(dpP0, dpP1)
            End If
          Case Else
            ' Same as the case above, but the vertical sits one unit further out, at FacingWidth +
            ' 1.
            dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
            dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
            dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1
            dpP1.Y = TPt.Y
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
            dpP0.Y = TPt.Y
            dpP1.X = CbNeckPt.X - BExtension
            dpP1.Y = TPt.Y
            Call AddLineBP(dpP0, dpP1)
        End Select
    End Select

    gActiveCAD.SetLayer(-1, 129)
    gActiveCAD.SetColor(-1, colFacingFront)

  End Sub

  ''' <summary>
  ''' The local CbNeckPt and BNeckPt hide the module-level points, so changes here stay inside this
  ''' call. CbWaistPt is the lower end of the centre back line, and the closure routine chosen below
  ''' draws from CbNeckPt to it.
  ''' </summary>
  Friend Sub DrawCenterBackFacing(ByVal BackFinLength As Double, ByVal BExtension As Double)

    Dim CbNeckPt As Point2d, BNeckPt As Point2d, CbWaistPt As Point2d
    gActiveCAD.SetLayer(-1, 139)
    gActiveCAD.SetColor(-1, colFacingBack)
    Call GetHemAllowance(HemAllowance)           'labels.vb
    Call GetCbNeckPoint(CbNeckPt)   ' gdpCbNeck -neckline.vb
    Select Case udtStyle.BNeckline
      ' Neckline 45 returns before drawing any line or label.
      Case 45
        '   do nothing
        Exit Sub
      Case 7, 14, 22, 23, 24, 25, 26, 28, 29, 30, 32, 35, 36, 37, 38, 44, 46
        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = BackFinLength
      Case 27, 39, 40, 43
        CbNeckPt.X = gdpCbWaistPt.X
        CbNeckPt.Y = gdpCbWaistPt.Y
        Select Case udtStyle.BClosure
          Case 0, 1, 2, 100
            CbWaistPt.X = CbNeckPt.X
            CbWaistPt.Y = CbNeckPt.Y - udtSetting.FacingWidth
          Case 3, 4
            CbWaistPt.X = CbNeckPt.X
            CbWaistPt.Y = BackFinLength
        End Select
      Case Else
        Select Case udtStyle.BClosure
          Case 0, 1, 2, 100
            CbWaistPt.X = CbNeckPt.X
            CbWaistPt.Y = CbNeckPt.Y - udtSetting.FacingWidth
          Case 3, 4
            CbWaistPt.X = CbNeckPt.X
            CbWaistPt.Y = BackFinLength
        End Select
    End Select
    BNeckPt.X = gdpBNeckPt.X
    BNeckPt.Y = gdpBNeckPt.Y

    ' NeckFinish 2 overrides every case above: CbNeckPt.Y 10 with FacingWidth 2 gives a lower end
    ' at Y 2.
    If udtStyle.NeckFinish = 2 Then
      CbWaistPt.Y = CbNeckPt.Y - udtSetting.FacingWidth - 6

    End If
    '  select closure and combine Cb Facing with Waist Facings
    If udtStyle.BNeckline = 44 Then
      Select Case udtStyle.ULength
        Case 0, 4
          '  waist facings for Short length garments
          Select Case udtStyle.BClosure
            Case 0
              Call DrawBackNoClosure(CbNeckPt, CbWaistPt, HemAllowance)
            Case 1, 2, 100
              Call DrawBackZipperClosure(CbNeckPt, CbWaistPt, HemAllowance)
            Case 4
              Call DrawBackOverlapClosure(BExtension, CbNeckPt, CbWaistPt, HemAllowance)
            Case 3
              Call DrawBackSingleBreastedClosure(BExtension, CbNeckPt, CbWaistPt, HemAllowance)
          End Select
      End Select
    Else

      ' Closure 0 with neckline 7 or 14 uses the zipper routine. Closures not listed here draw no
      ' centre back line.
      Select Case udtStyle.BClosure
        Case 0
          Select Case udtStyle.BNeckline
            Case 7, 14
              Call DrawBackZipperClosure(CbNeckPt, CbWaistPt, HemAllowance)
            Case Else
              Call DrawBackNoClosure(CbNeckPt, CbWaistPt, HemAllowance)
          End Select
        Case 1, 2, 100
          Call DrawBackZipperClosure(CbNeckPt, CbWaistPt, HemAllowance)
        Case 4
          Call DrawBackOverlapClosure(BExtension, CbNeckPt, CbWaistPt, HemAllowance)
        Case 3
          Call DrawBackSingleBreastedClosure(BExtension, CbNeckPt, CbWaistPt, HemAllowance)
      End Select
    End If

    ' Places the label one unit right of centre back and a quarter FacingWidth below the neck, so
    ' FacingWidth 2 puts it 0.5 down. Necklines 44 and 28 place it one unit above instead.
    Select Case udtStyle.BNeckline
      Case 44
        dpP0.X = CbNeckPt.X + 1
        dpP0.Y = CbNeckPt.Y + 1
      Case 28
        dpP0.X = BNeckPt.X + 0.25
        dpP0.Y = CbNeckPt.Y + 1
      Case Else
        dpP0.X = CbNeckPt.X + 1
        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth / 4.0#
    End Select

    ' DrawText is given only the point and the layer, so the piece name must be set in gsPieceName
    ' first.
    gsPieceName = "Neck Facing Back"
    Call DrawText(dpP0, 139)
    gActiveCAD.SetLayer(-1, 129)
    gActiveCAD.SetColor(-1, colFacingFront)

  End Sub

End Module
