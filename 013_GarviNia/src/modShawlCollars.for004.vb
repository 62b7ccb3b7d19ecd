' modShawlCollars routines of modShawlCollars.vb that 004 also compile (linked).

Partial Module modShawlCollars

    ''' <summary>
    ''' Drafts the Shelley collar on the given layer and colour. It places the CF neck from the
    ''' measurements, swings a back neck leg of gdBNeckLength off the shoulder neck point, and sets
    ''' the collar edge CollarWidth away at a right angle. It can add a CB closure extension, then
    ''' joins to CF with arcs or a straight edge. CfNeckPt, CbNeckPt and CbStylePt are module
    ''' points, so later code sees the values set here.
    ''' </summary>
    Friend Sub ShelleyNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '-----------------------------------------------------------------------
        '   SUBROUTINE: ShelleyNeckline()
        '
        '   DESCRIPTION: Creates pattern block for a Shelley Neckline
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Minus half an inch is the roll passed to INCHtoRAD, which sets how far the back neck leg
        ' swings off the straight line.
        dRollAmount = -(1 / 2)
        GetExtensions(FExtension, BExtension)

        CfNeckPt.X = 0
        ' The CF neck is the CF measure less the neck depth, shifted by twice BustAdj; for
        ' example, Cf 15, FNeckDepth 3 and BustAdj 0.25 give 12.5.
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        ' P6 lies on the CF-neck-to-shoulder line, extended past gdpFNeckPt by the back neck
        ' length, and gives the straight direction the leg is rotated from.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        ' After rotation, the point is put back at exactly gdBNeckLength from the shoulder neck
        ' point.
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        ' The CB neck is also shifted by twice BustAdj, then pulled back onto the gdBNeckLength
        ' distance so the back neck seam keeps its length.
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        ' The collar end is set at right angles to the back neck line, and Locate then fixes its
        ' distance at exactly CollarWidth.
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            ' The extension is half the button width plus 1/2, so ButtonWidth 1 gives 1.0. The
            ' rectangle is built by stepping BExtension along CB and turning by plus and minus
            ' gdRAngle at each end.
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
            DrawCB(CbStylePt, CbNeckPt)
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If
        'Notch top
        Locate(CbStylePt, CbNeckPt, 1 / 4, dpP0)            'From cb stylept to cb neckpt, find 1/4" from cb style pt
        LinePt(CbStylePt, dpP0, 1 / 4, gdRAngle, dpP0)     'From cb stylept, extend 1/4 in degrees of gdrangle
        Dim IntPt As Point2d
        Select Case udtStyle.FNeckline
            ' Neckline 57 bends the front edge through P0, which is the CB-style/CF midpoint moved
            ' by FNeckWidth less 1 across and FNeckHeight up. This branch draws no CF closure or
            ' seam allowance.
            Case 57                            '************************** Rectangular Neckline
                LocateMid(CbStylePt, CfNeckPt, P0)                       'Locate midpoint between cb stylept and cf neckpt
                P0.X = P0.X - 1 + udtSetting.FNeckWidth
                P0.Y = P0.Y + udtSetting.FNeckHeight
                Locate(CbStylePt, CfNeckPt, 1 / 4, P1)
                LocatePtArc(P0, P1, CbStylePt, -1 / 4, P2)
                AddArcBP(CbStylePt, P1, P0)
                AddArcBP(P0, P2, CfNeckPt)
            Case Else
                Select Case udtStyle.UClosure
                    Case 0, 5
                        ' With closure 0 or 5, garment type 5 gets a plain line and every other
                        ' type gets the CF line.
                        If giGarmentType = 5 Then
                            AddLineBP(CbStylePt, CfNeckPt)
                        Else
                            DrawCF(CbStylePt, CfNeckPt)
                        End If
                        ' The seam allowance is a strip parallel to the front edge. Its inner end
                        ' is found where it meets the line from CfNeckPt to (FExtension, 0), and
                        ' it is skipped for garment type 5 or when SeamAll is 0.
                        If udtSetting.SeamAll > 0 And giGarmentType <> 5 Then
                            Locate(CfNeckPt, CbStylePt, udtSetting.SeamAll, P0)
                            LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            Locate(CbStylePt, CfNeckPt, udtSetting.SeamAll, P1)
                            LinePt(CbStylePt, P1, udtSetting.SeamAll, gdRAngle, P1)
                            dpP1.X = FExtension
                            dpP1.Y = 0
                            FindInt(P0, P1, CfNeckPt, dpP1, IntPt)
                            DrawHemlineSeam(P1, IntPt)
                            DrawCF(CfNeckPt, IntPt)
                            Locate(P1, P0, -udtSetting.SeamAll, P0)
                            DrawHemlineSeam(P1, P0)
                            LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            DrawHemlineSeam(P0, P1)
                        End If

                    Case Else
                        ' Any other closure gets a plain front edge.
                        AddLineBP(CbStylePt, CfNeckPt)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Drafts the Sally collar with straight, axis-aligned lines. The CB neck lies gdBNeckLength
    ''' from the shoulder neck point in Y, the collar edge is CollarWidth over in X, and the front
    ''' edge runs straight from the CF neck to P4. There is no roll and no seam allowance.
    ''' </summary>
    Friend Sub SallyNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '-----------------------------------------------------------------------
        '   SUBROUTINE: SallyNeckline()
        '
        '   DESCRIPTION: Creates pattern block for a Sally Neckline
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        CbNeckPt.X = gdpFNeckPt.X
        CbNeckPt.Y = gdpFNeckPt.Y + gdBNeckLength
        AddLineBP(gdpFNeckPt, CbNeckPt)

        CbStylePt.X = CbNeckPt.X + udtSetting.CollarWidth
        CbStylePt.Y = CbNeckPt.Y

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
            DrawCB(CbStylePt, CbNeckPt)
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If
        ' P3 is the outer collar corner at shoulder-neck level, so the edge from CbStylePt to P3
        ' runs parallel to the back neck line.
        P3.X = gdpFNeckPt.X + udtSetting.CollarWidth
        P3.Y = gdpFNeckPt.Y
        AddLineBP(CbStylePt, P3)

        ' P4 lies FNeckWidth across from the shoulder neck point and FNeckHeight from the CF neck;
        ' for example, gdpFNeckPt.X 3 with FNeckWidth 2 gives X 5.
        P4.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        P4.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        AddLineBP(CfNeckPt, P4)
        AddLineBP(P3, P4)

        'Center Box Pleat
        If udtStyle.CFBoxPleat Then
            ' Half the pleat width is marked from the CF neck, except when giComponentFlag is 2;
            ' gdpCfPleatAtNeck is shared, so other code reads this point.
            If giComponentFlag <> 2 Then
                gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                gdpCfPleatAtNeck.Y = CfNeckPt.Y
                AddLineBP(CfNeckPt, gdpCfPleatAtNeck)
            End If
        End If
    End Sub

End Module
