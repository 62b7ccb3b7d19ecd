''' <summary>
''' Draws the center-front, center-back and back-neckline outlines of a jacket lining onto the
''' active CAD drawing, using measurement, setting and style values held outside this module. Both
''' entry routines compute extensions and neck and shoulder points, draw the front neckline except
''' for front neckline style 29, and then draw the center front, the back neckline and the center
''' back, in that order. The scratch points, back neck point, extensions, angle and leg length are
''' module-level and are overwritten on every call. Each back drawing routine switches layer and
''' color for its own lines and then restores layer 129 with the front facing color before it
''' returns.
''' </summary>
Module modJacketLiningNecklines
    ''' <summary>
    ''' Scratch endpoints shared by the back-neckline cases. Each case assigns them just before use,
    ''' so no value is meant to carry over from one call to the next.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Intersection point on the center back. It is found with FindInt in the square case and is
    ''' set directly in the lapped round case.
    ''' </summary>
    Private Int1 As Point2d
    ''' <summary>
    ''' Copy of the global back neck point. Every back neckline shape ends at this point.
    ''' </summary>
    Private BNeckPt As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    ''' <summary>
    ''' Both extensions are passed to GetExtensions before any drawing. DrawLiningBackNeckline
    ''' resets BExtension to zero for its own offsets.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    Private LegLength As Double
    Private dAngle As Double
    ''' <summary>
    ''' Receives the success flag from gActiveCAD.Last.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Both final lengths are reduced by the center-front or center-back extension setting before
    ''' drawing. For example, FinLength 30 with CfExtension 1 draws the front down to 29. Here the
    ''' extensions are fetched before the neckline calculations run.
    ''' </summary>
    Friend Sub LiningNecklines(ByVal FinLength As Double, ByVal BackFinLength As Double, ByVal HemAllowance As Double)
        GetExtensions(FExtension, BExtension)
        CalcNeckline()
        CalcNeckShoulderPoints()
        ' Style 29 skips only the front neckline. The center front is still drawn below.
        If udtStyle.FNeckline <> 29 Then
            DrawFrontNeckline(FinLength - udtSetting.CfExtension, 129, colFacingFront)
        End If
        DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 129, colFacingFront)
        DrawLiningBackNeckline(udtMeas.Cb, BackFinLength - udtSetting.CbExtension)
        DrawLiningCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance)
    End Sub
    ''' <summary>
    ''' Runs the same drawing sequence as LiningNecklines, but fetches the extensions only after the
    ''' neckline and neck-shoulder points are calculated.
    ''' </summary>
    Friend Sub LiningNoDartNecklines(ByVal FinLength As Double, ByVal BackFinLength As Double, ByVal HemAllowance As Double)
        CalcNeckline()
        CalcNeckShoulderPoints()
        GetExtensions(FExtension, BExtension)
        If udtStyle.FNeckline <> 29 Then
            DrawFrontNeckline(FinLength - udtSetting.CfExtension, 129, colFacingFront)
        End If
        DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 129, colFacingFront)
        DrawLiningBackNeckline(udtMeas.Cb, BackFinLength - udtSetting.CbExtension)
        DrawLiningCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance)
    End Sub
    ''' <summary>
    ''' The local dpP0 and dpP1 shadow the module-level points, so drawing the center back leaves
    ''' the module's scratch points untouched.
    ''' </summary>
    Friend Sub DrawLiningCenterBack(ByVal BackFinLength As Double, ByVal HemAllowance As Double)
        Dim dpP0 As Point2d
        Dim dpP1 As Point2d
        Dim dp0 As Point2d
        Dim dBrkPleat As Double

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        GetCbNeckPoint(dp0)
        dBrkPleat = udtSetting.PleatWidth

        ' First segment, on layer 178, runs from SeamAll above the center-back neck point to
        ' FacingWidth plus SeamAll below it. For example, neck Y 20, SeamAll 0.5 and FacingWidth 3
        ' give a segment from 20.5 down to 16.5.
        dpP0.X = dp0.X
        dpP0.Y = dp0.Y + udtSetting.SeamAll
        dpP1.X = dp0.X
        dpP1.Y = dp0.Y - udtSetting.FacingWidth - udtSetting.SeamAll

        DrawCB(dpP0, dpP1)

        ' The segment is tagged with mirror-line data only when Last reports success.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' With a kick pleat, only the center-back line from the facing bottom to the hem is added.
        ' No panel outline or hem is drawn.
        If udtStyle.BKickPleat = True Then
            dpP0.X = dp0.X
            dpP0.Y = BackFinLength
            dpP1.X = dp0.X
            dpP1.Y = dp0.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, dpP1)
        Else
            dpP0.X = dp0.X
            dpP0.Y = BackFinLength
            dpP1.X = dp0.X
            dpP1.Y = dp0.Y - udtSetting.FacingWidth
            DrawCB(dpP0, dpP1)

            Dim dpBack1 As Point2d

            ' The outer edge sits at x = -(gdBodyWidth + PleatWidth). For example, body width 10
            ' and pleat width 2 put it at x = -12.
            dpBack1.X = -(gdBodyWidth + dBrkPleat)
            dpBack1.Y = dp0.Y - udtSetting.FacingWidth
            dpP0.X = dp0.X
            dpP0.Y = dp0.Y - udtSetting.FacingWidth
            dpP1.X = -(gdBodyWidth + dBrkPleat)
            dpP1.Y = dp0.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, dpP1)
            dpP1.X = dpBack1.X
            dpP1.Y = BackFinLength
            ' Markings run down the outer edge from the facing bottom to the hem, and a plain line
            ' is then added along the same path.
            DrawMarkings(dpBack1, dpP1)
            dpP0.X = -(gdBodyWidth + dBrkPleat)
            dpP0.Y = dp0.Y - udtSetting.FacingWidth
            dpP1.X = -(gdBodyWidth + dBrkPleat)
            dpP1.Y = BackFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = dp0.X
            dpP0.Y = BackFinLength
            dpP1.X = -(gdBodyWidth + dBrkPleat)
            dpP1.Y = BackFinLength
            ' Only the "None" treatment gets a hemline entity. Every other treatment gets a plain
            ' line across the hem.
            If udtStyleText.HemlineTreatment = "None" Then
                DrawHemline(dpP0, dpP1)
            Else
                AddLineBP(dpP0, dpP1)
            End If
            ' Hem seam details are added only when the seam allowance is positive.
            If udtSetting.SeamAll > 0 Then
                ' Hem shape 2 gets only a short mark at the center back, SeamAll long, below the
                ' hem.
                If udtStyle.HemShape = 2 Then
                    dpP0.X = dp0.X
                    dpP0.Y = BackFinLength
                    dpP1.X = dp0.X
                    dpP1.Y = BackFinLength - udtSetting.SeamAll
                    DrawHemlineSeam(dpP0, dpP1)
                Else
                    ' "None" and "Godet" get a hem allowance box: a vertical line SeamAll outside
                    ' the outer edge and a horizontal line at hem depth. For example,
                    ' BackFinLength 2 with HemAllowance 1.5 puts that line at 0.5.
                    If udtStyleText.HemlineTreatment = "None" Or udtStyleText.HemlineTreatment = "Godet" Then
                        dpP0.X = -(gdBodyWidth + dBrkPleat + udtSetting.SeamAll)
                        dpP0.Y = BackFinLength
                        dpP1.X = -(gdBodyWidth + dBrkPleat + udtSetting.SeamAll)
                        dpP1.Y = BackFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = dp0.X
                        dpP0.Y = BackFinLength - HemAllowance
                        dpP1.X = -(gdBodyWidth + dBrkPleat + udtSetting.SeamAll)
                        dpP1.Y = BackFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    Else
                        'these arrangements have a notched center back
                        dpP0.X = dp0.X
                        dpP0.Y = BackFinLength
                        dpP1.X = dp0.X
                        dpP1.Y = BackFinLength - udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
            End If

        End If
        ' Restore the layer and color that the callers expect.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub
    ''' <summary>
    ''' Cb is the center-back height, and most shapes lower it by BNeckDepth. The sweetheart, square
    ''' and contour shapes clamp it to one unit above BackFinLength whenever the lowered neckline
    ''' would fall below the final length.
    ''' </summary>
    Friend Sub DrawLiningBackNeckline(ByVal Cb As Double, ByVal BackFinLength As Double)
        Dim T2SPt As Point2d
        Dim T2EPt As Point2d
        Dim dBrkPleat As Double
        Dim d2 As Double

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        ' Take a fresh copy of the global back neck point on each call, because it is the shared
        ' end point of the shapes.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        dBrkPleat = udtSetting.BTorsoDartPosition
        ' With BExtension at zero, every -(gdBodyWidth + BExtension) in this routine equals
        ' -gdBodyWidth.
        BExtension = 0
        d2 = (gdpBShldPt.Y - ((gdpBShldPt.Y - gdpBArmDepth.Y) / 2)) + udtSetting.BChestLevel - udtSetting.Armdrop
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        Select Case udtStyle.BNeckline
            Case 1 'round BNeckline
                ' The round shape is a straight rise from the lowered center back to a point
                ' BNeckWidth in and BNeckHeight up, followed by an arc through a point 0.25
                ' further out to the neck point.
                Cb = Cb - udtSetting.BNeckDepth
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = Cb + udtSetting.BNeckHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP0.Y = Cb + udtSetting.BNeckHeight
                dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
                dpP1.Y = Cb + udtSetting.BNeckHeight
                AddArcBP(dpP0, dpP1, BNeckPt)
            Case 11, 10 'round BNeckline and chinese collar
                ' T2SPt lies on the shoulder-to-neck line, half the shoulder length plus 1.5 from
                ' the shoulder point. It is then swung by the negated angle while its distance
                ' from the shoulder point is kept.
                Locate(gdpBShldPt, BNeckPt, (udtMeas.ShLth / 2) + 1.5, T2SPt)
                dAngle = INCHtoRAD(gdpBShldPt, T2SPt, 1)
                LegLength = LINELENGTH(gdpBShldPt, T2SPt)
                LinePt(gdpBShldPt, T2SPt, LegLength, (-dAngle), T2SPt)
                Locate(BNeckPt, T2SPt, 0.25, dpP1)
                ' The arc's middle point is 0.25 from the neck point toward T2SPt and dropped 0.1.
                dpP1.Y = dpP1.Y - 0.1
                AddArcBP(BNeckPt, dpP1, T2SPt)
                dpP1.X = -(gdBodyWidth - 0.5)
                dpP1.Y = Cb
                dpP2.X = -gdBodyWidth
                dpP2.Y = Cb
                ' A second arc runs from T2SPt through a point 0.5 in from the center back and
                ' ends at the center back at Cb.
                AddArcBP(T2SPt, dpP1, dpP2)

            Case 7 ' U-shaped BNeckline 
                Dim dFBDTied As Double

                ' The tie depth is one unit above BackFinLength when the lowered neck would pass
                ' it, 3 below Cb when the depth is under 3, and otherwise Cb minus the depth. For
                ' example, with Cb 20 and BackFinLength 10, a depth of 2 gives 17 and a depth of
                ' 12 gives 11.
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    dFBDTied = BackFinLength + 1
                ElseIf udtSetting.BNeckDepth < 3 Then
                    dFBDTied = Cb - 3
                Else
                    dFBDTied = Cb - udtSetting.BNeckDepth
                End If
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = Cb
                AddLineBP(dpP0, dpP1)
                LegLength = LINELENGTH(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
                dpP1.Y = Cb
                AddArcBP(dpP0, dpP1, BNeckPt)
                ' Records the arc length plus the straight leg in the global back neck length.
                gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BNeckPt) + LegLength
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -gdBodyWidth
                ' Drops ButtonWidth plus 1 straight down the center back from Cb.
                dpP1.Y = Cb - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)
                Dim lmult As Double

                ' lmult is half the gap between the bottom of that drop and the tie depth. For
                ' example, Cb 20, ButtonWidth 1 and tie depth 17 give (18 - 17) / 2 = 0.5. The two
                ' following lines meet at Y = 17.5 + BNeckHeight.
                lmult = ((Cb - (udtSetting.ButtonWidth + 1)) - dFBDTied) / 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb - (udtSetting.ButtonWidth + 1)
                dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - 0.25)) + udtSetting.BNeckWidth
                dpP1.Y = (dFBDTied + lmult) + udtSetting.BNeckHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = dFBDTied
                dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - 0.25)) + udtSetting.BNeckWidth
                dpP1.Y = (dFBDTied + lmult) + udtSetting.BNeckHeight
                AddLineBP(dpP0, dpP1)
            Case 14 ' boat shaped with facing
                Dim dFBDTied As Double

                ' Uses the same tie-depth rule as the U shape.
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    dFBDTied = BackFinLength + 1
                ElseIf udtSetting.BNeckDepth < 3 Then
                    dFBDTied = Cb - 3
                Else
                    dFBDTied = Cb - udtSetting.BNeckDepth
                End If
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = Cb + udtSetting.BNeckHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP0.Y = Cb + udtSetting.BNeckHeight
                dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
                dpP1.Y = Cb + udtSetting.BNeckHeight
                AddArcBP(dpP0, dpP1, BNeckPt)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = Cb - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb - (udtSetting.ButtonWidth + 1)
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = dFBDTied + 0.25 + udtSetting.BNeckHeight
                dpP2.X = -gdBodyWidth
                dpP2.Y = dFBDTied
                ' Instead of two lines meeting at an apex, a single arc runs from the bottom of
                ' the button drop through a point near the neck width and back to the tie depth on
                ' the center back.
                AddArcBP(dpP0, dpP1, dpP2)

            Case 2 ' sweetheart BNeckline 
                ' The sweetheart shape is an arc from the center back through a point 0.25 in to a
                ' corner offset from the neck point, followed by a straight line to the neck
                ' point.
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    Cb = BackFinLength + 1
                Else
                    Cb = Cb - udtSetting.BNeckDepth
                End If
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = Cb
                dpP2.X = (gdpBNeckPt.X - 0.6875) + udtSetting.BNeckWidth
                dpP2.Y = (Cb + 1.8125) + udtSetting.BNeckHeight
                AddArcBP(dpP0, dpP1, dpP2)
                dpP0.X = (gdpBNeckPt.X - 0.6875) + udtSetting.BNeckWidth
                dpP0.Y = (Cb + 1.8125) + udtSetting.BNeckHeight
                AddLineBP(dpP0, BNeckPt)
            Case 3 ' square BNeckline 
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    Cb = BackFinLength + 1
                Else
                    Cb = Cb - udtSetting.BNeckDepth
                End If
                Select Case udtStyle.UClosure
                    ' For these closures, the square neckline is drawn as center-front type lines
                    ' and gets a seam allowance outline when SeamAll is positive.
                    Case 0, 1, 2, 3, 5, 7, 13
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        DrawCF(dpP0, BNeckPt)
                        If udtSetting.SeamAll > 0 Then
                            ' T2SPt and T2EPt are found SeamAll along the neckline from each end
                            ' and pushed out perpendicularly by SeamAll, with the angle negated at
                            ' the neck end. This forms the offset allowance line.
                            Locate(dpP0, gdpBNeckPt, udtSetting.SeamAll, T2SPt)
                            LinePt(dpP0, T2SPt, udtSetting.SeamAll, gdRAngle, T2SPt)
                            Locate(gdpBNeckPt, dpP0, udtSetting.SeamAll, T2EPt)
                            LinePt(gdpBNeckPt, T2EPt, udtSetting.SeamAll, (-gdRAngle), T2EPt)
                            dpP0.X = -(gdBodyWidth + BExtension)
                            dpP0.Y = Cb
                            dpP1.X = -(gdBodyWidth + BExtension)
                            dpP1.Y = 0
                            ' Extends the offset line to meet the center back, which runs from Cb
                            ' down to Y 0.
                            FindInt(T2SPt, T2EPt, dpP0, dpP1, Int1)
                            DrawCB(T2EPt, Int1)
                            dpP0.X = -(gdBodyWidth + BExtension)
                            dpP0.Y = Cb
                            DrawCB(dpP0, Int1)
                            ' The remaining two segments close the allowance outline at the
                            ' neck-point end.
                            Locate(T2EPt, T2SPt, (-udtSetting.SeamAll), T2SPt)
                            DrawCB(T2EPt, T2SPt)
                            LinePt(T2SPt, T2EPt, udtSetting.SeamAll, gdRAngle, T2EPt)
                            DrawCB(T2SPt, T2EPt)
                        End If
                    ' Other closures get the bare neckline with no allowance outline.
                    Case Else
                        dpP0.X = -(gdBodyWidth + BExtension)
                        dpP0.Y = Cb
                        AddLineBP(dpP0, BNeckPt)
                End Select

            Case 5 ' round BNeckline with BNeckline facing lapped center back
                Cb = Cb - udtSetting.BNeckDepth
                Select Case udtStyle.UClosure
                    Case 0, 1, 2, 3, 5, 7, 13
                        dpP0.X = -(gdBodyWidth + BExtension)
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                        dpP1.Y = (Cb + 0.25) + udtSetting.BNeckHeight
                        DrawArcMarkings(dpP0, dpP1, BNeckPt)
                        If udtSetting.SeamAll > 0 Then
                            dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                            dpP1.Y = (Cb + 0.25) + udtSetting.BNeckHeight
                            ' P2 and P3 lie 3 and 3 - SeamAll along the neckline arc. Turning P2
                            ' by the negated right angle moves it SeamAll off the arc, giving a
                            ' middle point for the offset arc.
                            LocatePtArc(dpP0, dpP1, BNeckPt, 3, P2)
                            LocatePtArc(dpP0, dpP1, BNeckPt, 3 - udtSetting.SeamAll, P3)
                            LinePt(P2, P3, udtSetting.SeamAll, (-gdRAngle), P2)
                            Locate(dpP0, gdpBNeckPt, udtSetting.SeamAll, T2SPt)
                            LinePt(dpP0, T2SPt, udtSetting.SeamAll, gdRAngle, T2SPt)
                            Locate(gdpBNeckPt, dpP0, udtSetting.SeamAll, T2EPt)
                            LinePt(gdpBNeckPt, T2EPt, udtSetting.SeamAll, (-gdRAngle), T2EPt)
                            Int1.X = -(gdBodyWidth + BExtension)
                            ' The offset arc meets the center back SeamAll above the lowered neck.
                            Int1.Y = Cb + udtSetting.SeamAll
                            dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                            dpP1.Y = (Int1.Y + 0.25) + udtSetting.BNeckHeight
                            DrawArcMarkings(T2EPt, P2, Int1)
                            dpP0.X = -(gdBodyWidth + BExtension)
                            dpP0.Y = Cb
                            DrawCB(dpP0, Int1)
                            Locate(T2EPt, T2SPt, (-udtSetting.SeamAll), T2SPt)
                            DrawCB(T2EPt, T2SPt)
                            LinePt(T2SPt, T2EPt, udtSetting.SeamAll, gdRAngle, T2EPt)
                            DrawCB(T2SPt, T2EPt)
                        End If
                    Case Else
                        dpP0.X = -(gdBodyWidth + BExtension)
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                        dpP1.Y = (Cb + 0.25) + udtSetting.BNeckHeight
                        AddArcBP(dpP0, dpP1, BNeckPt)
                End Select

            ' The center-back shape keeps Cb unchanged and draws an arc through a point 0.25 in,
            ' ending at the neck point.
            Case 4 'center back BNeckline
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = Cb
                AddArcBP(dpP0, dpP1, BNeckPt)

            Case 6 ' Contour BNeckline
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    Cb = BackFinLength + 1
                Else
                    Cb = Cb - udtSetting.BNeckDepth
                End If
                ' The contour shape is two straight lines meeting at a corner 1 inside the neck
                ' point's X, shifted by BNeckWidth, and at Cb plus BNeckHeight.
                dpP0.X = (gdpBNeckPt.X - 1) + udtSetting.BNeckWidth
                dpP0.Y = Cb + udtSetting.BNeckHeight
                AddLineBP(dpP0, BNeckPt)
                dpP0.X = (gdpBNeckPt.X - 1) + udtSetting.BNeckWidth
                dpP0.Y = Cb + udtSetting.BNeckHeight
                dpP1.X = -gdBodyWidth
                dpP1.Y = Cb
                AddLineBP(dpP0, dpP1)
        End Select
        ' Restore the layer and color that the callers expect.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub

End Module
