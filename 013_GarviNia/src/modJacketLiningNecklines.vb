' Draws the neckline and center seams of a jacket lining into the active CAD drawing. Both entry
' subs first work out the neck and shoulder points. They then draw the front neckline (except for
' front neckline style 29) and the center front. Last they draw the back neckline and then the
' back center line, passing finished lengths reduced by the center-front and center-back extension
' settings. The two back subs work on layer 178 and finish by setting layer 129 with the front
' facing colour, the layer the front calls are given. The module-level points and numbers are
' scratch values shared by all subs and reassigned before each use.
Imports CADEngineCameo.NET
Imports GarviNia.modLayerConstants
Imports GarviNia.modLIBGlobals
Imports GarviNia.modStructures
Imports GarviNia.modCalc
Imports GarviNia.modFunctionCalls
Imports GarviNia.modNecklineShapesFront
Imports GarviNia.modNecklineClosuresFront
Imports GarviNia.modNecklineCalculations
Imports GarviNia.modDartCalculations
Imports GarviNia.modMarkings
Imports GarviNia.modConvertXData

Module modJacketLiningNecklines

    ''' <summary>
    ''' Scratch points reused by every drawing step; each block sets the coordinates it needs just
    ''' before passing them to a drawing call.
    ''' </summary>
    Dim dpP0,
      dpP1,
      dpP2,
      Int1,
      BNeckPt,
      P2, P3 As Point2d

    ''' <summary>
    ''' GetExtensions fills FExtension and BExtension; FExtension feeds DrawCenterFront, while
    ''' DrawLiningBackNeckline resets BExtension to zero before any use.
    ''' </summary>
    Dim FExtension, BExtension, LegLength, dAngle As Double
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Extensions are fetched before any drawing so DrawCenterFront gets the current front
    ''' extension, and the neck and shoulder points are computed with the bust adjustment before the
    ''' front neckline reads them.
    ''' </summary>
    Friend Sub LiningNecklines(ByVal SideDartAngle As Double,
                               ByVal FinLength As Double,
                               ByVal BackFinLength As Double,
                               ByVal BustAdj As Double)

        'Assumes- Jacket Liner
        'Called by- DrawJacketLiner

        GetExtensions(FExtension, BExtension)

        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        ' Front neckline style 29 gets no front neckline curve, but the center front below is
        ' still drawn.
        If udtStyle.FNeckline <> 29 Then
            DrawFrontNeckline(BustAdj, SideDartAngle, FinLength - udtSetting.CfExtension, 129, colFacingFront)
        End If
        DrawCenterFront(SideDartAngle, FinLength - udtSetting.CfExtension, FExtension, 129, colFacingFront)

        ' The back neckline must run before the center back; with two back darts it rewrites the
        ' global back neck point that GetCbNeckPoint and later steps may read.
        DrawLiningBackNeckline(udtMeas.Cb, BackFinLength - udtSetting.CbExtension)

        DrawLiningCenterBack(BackFinLength - udtSetting.CbExtension)

    End Sub

    ''' <summary>
    ''' Same drawing sequence as LiningNecklines with bust adjustment and side dart angle both zero;
    ''' here GetExtensions runs after the neck point calculations, which is still before FExtension
    ''' is first used.
    ''' </summary>
    Friend Sub LiningNoDartNecklines(ByVal FinLength As Double,
                                        ByVal BackFinLength As Double)
        'Assumes- Jacket Lining, no vertical darts

        CalcNeckline()
        CalcNeckShoulderPoints(0)
        GetExtensions(FExtension, BExtension)

        If udtStyle.FNeckline <> 29 Then
            DrawFrontNeckline(0, 0, FinLength - udtSetting.CfExtension, 129, colFacingFront)
        End If
        DrawCenterFront(0, FinLength - udtSetting.CfExtension, FExtension, 129, colFacingFront)

        DrawLiningBackNeckline(udtMeas.Cb, BackFinLength - udtSetting.CbExtension)
        DrawLiningCenterBack(BackFinLength - udtSetting.CbExtension)


    End Sub
    ''' <summary>
    ''' Draws the center-back fold of the lining, then either a single straight center back for a
    ''' kick pleat or a cut pleat with its markings, hemline and hem seams. BackFinLength is the hem
    ''' Y and is already reduced by the center-back extension.
    ''' </summary>
    Friend Sub DrawLiningCenterBack(ByVal BackFinLength As Double)

        Dim FacingTop As Point2d
        Dim HKickpleatWidth, snt1 As Double

        Dim BNePt As Point2d
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' Every X used below is either this neck point's X or the pleat's outer edge at
        ' -(gdBodyWidth + PleatWidth).
        GetCbNeckPoint(BNePt)

        HKickpleatWidth = udtSetting.PleatWidth

        '' draw CB for fulls on top of the flat lining
        snt1 = udtSetting.SeamAll
        ' Fold line runs from one seam allowance above the neck to one seam allowance below the
        ' facing bottom, e.g. neck Y 20, facing width 3 and seam 0.5 give 20.5 down to 16.5.
        dpP0.X = BNePt.X
        dpP0.Y = BNePt.Y + udtSetting.SeamAll
        dpP1.X = BNePt.X
        dpP1.Y = BNePt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        ' Last returns the handle of the CB line just added; that line is tagged as the mirror
        ' line only when the handle is obtained.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        'Kick pleat, draw straight center back
        If udtStyle.BKickPleat = True Then
            dpP0.X = BNePt.X
            dpP0.Y = BackFinLength
            dpP1.X = BNePt.X
            dpP1.Y = BNePt.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, dpP1)

        Else
            dpP0.X = BNePt.X
            dpP0.Y = BackFinLength
            dpP1.X = BNePt.X
            dpP1.Y = BNePt.Y - udtSetting.FacingWidth
            DrawCB(dpP0, dpP1)

            ' FacingTop is where the facing bottom meets the pleat's outer edge, one pleat width
            ' beyond the body width; it anchors the markings and the upper pleat seam.
            FacingTop.X = -(gdBodyWidth + HKickpleatWidth)
            FacingTop.Y = BNePt.Y - udtSetting.FacingWidth

            'Cut Pleat
            'Cut Pleat - facing width
            dpP0.X = BNePt.X
            dpP0.Y = BNePt.Y - udtSetting.FacingWidth
            dpP1.X = -(gdBodyWidth + HKickpleatWidth)
            dpP1.Y = BNePt.Y - udtSetting.FacingWidth
            ' Horizontal line across the pleat at the facing bottom, closing the top of the cut
            ' pleat.
            AddLineBP(dpP0, dpP1)
            dpP1.X = FacingTop.X
            dpP1.Y = BackFinLength
            ' Markings run down the pleat's outer edge from the facing bottom to the hem.
            DrawMarkings(FacingTop, dpP1)

            'Cut Pleat - full width
            dpP0.X = -(gdBodyWidth + HKickpleatWidth)
            dpP0.Y = BNePt.Y - udtSetting.FacingWidth
            dpP1.X = -(gdBodyWidth + HKickpleatWidth)
            dpP1.Y = BackFinLength
            DrawCB(dpP0, dpP1)

            'hemline
            dpP0.X = BNePt.X
            dpP0.Y = BackFinLength
            dpP1.X = -(gdBodyWidth + HKickpleatWidth)
            dpP1.Y = BackFinLength

            ' Only the "None" treatment gets a drawn hemline; any other treatment gets a plain
            ' line.
            If udtStyleText.HemlineTreatment = "None" Then
                DrawHemline(dpP0, dpP1)
            Else : AddLineBP(dpP0, dpP1)
            End If

            'Cut Pleat - hem seam
            If udtSetting.SeamAll > 0 Then
                ' Hem shape 2 only gets a short seam tick at center back, one seam allowance below
                ' the hem.
                If udtStyle.HemShape = 2 Then
                    dpP0.X = BNePt.X
                    dpP0.Y = BackFinLength
                    dpP1.X = BNePt.X
                    dpP1.Y = BackFinLength - udtSetting.SeamAll
                    DrawHemlineSeam(dpP0, dpP1)
                Else
                    ' For "None" or "Godet" the pleat gets three seam lines: a tick above the
                    ' facing bottom at the pleat edge, a tick below the hem at the pleat edge, and
                    ' a horizontal seam across the pleat joining the lower ends. With hem Y 0 and
                    ' seam 0.5, the cross seam sits at -0.5.
                    If udtStyleText.HemlineTreatment = "None" Or udtStyleText.HemlineTreatment = "Godet" Then


                        dpP0.X = -(gdBodyWidth + HKickpleatWidth)
                        dpP0.Y = FacingTop.Y
                        dpP1.X = -(gdBodyWidth + HKickpleatWidth)
                        dpP1.Y = FacingTop.Y + udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = -(gdBodyWidth + HKickpleatWidth)
                        dpP0.Y = BackFinLength
                        dpP1.X = -(gdBodyWidth + HKickpleatWidth)
                        dpP1.Y = BackFinLength - snt1
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = BNePt.X
                        dpP0.Y = BackFinLength - snt1
                        dpP1.X = -(gdBodyWidth + HKickpleatWidth)
                        dpP1.Y = BackFinLength - snt1
                        DrawHemlineSeam(dpP0, dpP1)
                    Else
                        ' Any other treatment keeps only the center-back hem tick.
                        dpP0.X = BNePt.X
                        dpP0.Y = BackFinLength
                        dpP1.X = BNePt.X
                        dpP1.Y = BackFinLength - udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
            End If

        End If

        ' Leave the CAD on layer 129 with the front facing colour, matching the front drawing
        ' calls.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)


    End Sub
    ''' <summary>
    ''' Draws the back neckline in two phases: first the back dart setup, which may move the neck
    ''' point, then the shape chosen by the back neckline style. Cb is the center-back Y and is
    ''' lowered by the neck depth for several styles. BackFinLength acts as a floor so a deep
    ''' neckline stays at least one unit above the hem. Some branches also store the finished neck
    ''' length in gdBNeckLength.
    ''' </summary>
    Friend Sub DrawLiningBackNeckline(ByVal Cb As Double,
                                        ByVal BackFinLength As Double)

        Dim arm, arm2 As Point2d
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' Start from the global back neck point; the dart cases below may replace it.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        Dim CBDartPos As Double = udtSetting.BTorsoDartPosition

        ' Zeroing BExtension makes every -(gdBodyWidth + BExtension) below equal to -gdBodyWidth
        ' for this lining.
        BExtension = 0

        Dim ArmHeight As Double = (gdpBShldPt.Y - ((gdpBShldPt.Y - gdpBArmDepth.Y) / 2)) + udtSetting.BChestLevel - udtSetting.Armdrop

        Select Case udtStyle.BDarts

            ' Two back darts: the dart is placed CBDartPos in from center back, and the computed
            ' neck point is written back to the global so later steps use the moved point.
            Case 2
                dpP0.X = -(gdBodyWidth - CBDartPos)
                dpP0.Y = 0

                CalcBackNecklineDarts(dpP0, Cb, BNeckPt)
                gdpBNeckPt.X = BNeckPt.X
                gdpBNeckPt.Y = BNeckPt.Y

            ' Center back darts work from Cb and the neck point only; the global neck point is
            ' left unchanged.
            Case 4
                dpP0.X = -(gdBodyWidth - 3)
                dpP0.Y = 0

                CalcBackCenterDarts(Cb, BNeckPt)

            Case Else
                BNeckPt.X = gdpBNeckPt.X
                BNeckPt.Y = gdpBNeckPt.Y
        End Select
        'Neckline Shape

        Dim CBTop, cfBot As Double

        ' Each style value picks a neckline shape; any value not listed draws no back neckline.
        Select Case udtStyle.BNeckline

            Case 1
                ' Style 1 lowers the center-back neck by the neck depth with no hem check.
                Cb = Cb - udtSetting.BNeckDepth

                Select Case udtStyle.BDarts

                    Case 2
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = Cb
                        ' With two darts the neckline is split by the dart: an arc from center
                        ' back to the left dart leg, then one from the right dart leg to the neck
                        ' point.
                        AddArcBP(dpP0, dpP1, gdpLeftBackDt)
                        LegLength = LENGTHOFARC(dpP0, dpP1, gdpLeftBackDt)
                        ' The arc's middle point sits 0.25 from the right dart leg toward the neck
                        ' point and is dropped 0.1 to curve the line.
                        Locate(gdpRightBackDt, BNeckPt, 0.25, arm)
                        arm.Y = arm.Y - 0.1
                        AddArcBP(gdpRightBackDt, arm, BNeckPt)
                        DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                        DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)

                        TrueBackShoulderDart()
                        'Back shoulder dart
                        gdBNeckLength = LENGTHOFARC(gdpRightBackDt, arm, BNeckPt) + LegLength
                    Case Else
                        ' Without two darts: a straight line from center back out to the neck
                        ' width offset, then a short arc from there to the neck point.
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
                End Select
            Case 11
                ' The arm point is placed ShLth/2 + 1.5 from the shoulder point along the shoulder
                ' line (ShLth 5 gives 4.0), then swung by the angle INCHtoRAD returns, keeping its
                ' length. The neckline runs as an arc from the neck point to arm and a second arc
                ' from arm to center back at the full Cb.
                Locate(gdpBShldPt, BNeckPt, udtMeas.ShLth / 2 + 1.5, arm)
                dAngle = INCHtoRAD(gdpBShldPt, arm, 1)
                LegLength = LINELENGTH(gdpBShldPt, arm)
                LinePt(gdpBShldPt, arm, LegLength, -dAngle, arm)
                Locate(BNeckPt, arm, 0.25, dpP1)
                dpP1.Y = dpP1.Y - 0.1
                AddArcBP(BNeckPt, dpP1, arm)
                dpP1.X = -(gdBodyWidth - 0.5)
                dpP1.Y = Cb
                dpP2.X = -gdBodyWidth
                dpP2.Y = Cb
                AddArcBP(arm, dpP1, dpP2)

            ' Same construction as style 11.
            Case 10
                Locate(gdpBShldPt, BNeckPt, udtMeas.ShLth / 2 + 1.5, arm)
                dAngle = INCHtoRAD(gdpBShldPt, arm, 1)
                LegLength = LINELENGTH(gdpBShldPt, arm)
                LinePt(gdpBShldPt, arm, LegLength, -dAngle, arm)
                Locate(BNeckPt, arm, 0.25, dpP1)
                dpP1.Y = dpP1.Y - 0.1
                AddArcBP(BNeckPt, dpP1, arm)
                dpP1.X = -(gdBodyWidth - 0.5)
                dpP1.Y = Cb
                dpP2.X = -gdBodyWidth
                dpP2.Y = Cb
                AddArcBP(arm, dpP1, dpP2)
            Case 7
                ' CBTop is the lower end of the opening: one unit above the hem if the full depth
                ' would pass it, otherwise at least 3 below Cb. E.g. Cb 20, depth 2, hem 0 gives
                ' CBTop 17.
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    CBTop = BackFinLength + 1

                ElseIf udtSetting.BNeckDepth < 3 Then
                    CBTop = Cb - 3
                Else
                    CBTop = Cb - udtSetting.BNeckDepth
                End If

                Select Case udtStyle.BDarts
                    ' Dart settings 0, 1 and 3 get a level line at Cb out to the neck width offset
                    ' plus an arc to the neck point; other dart settings besides 2 draw no upper
                    ' neckline here.
                    Case 0, 1, 3
                        'Left
                        dpP0.X = -(gdBodyWidth)
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP1.Y = Cb
                        AddLineBP(dpP0, dpP1)
                        LegLength = LINELENGTH(dpP0, dpP1)
                        'Left Neck
                        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
                        dpP1.Y = Cb
                        AddArcBP(dpP0, dpP1, BNeckPt)
                        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BNeckPt) + LegLength

                    ' Same split dart neckline as style 1 with two darts.
                    Case 2
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = Cb
                        AddArcBP(dpP0, dpP1, gdpLeftBackDt)
                        LegLength = LENGTHOFARC(dpP0, dpP1, gdpLeftBackDt)
                        Locate(gdpRightBackDt, BNeckPt, 0.25, arm)
                        arm.Y = arm.Y - 0.1
                        AddArcBP(gdpRightBackDt, arm, BNeckPt)
                        DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                        DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)

                        TrueBackShoulderDart()

                        'Back shoulder dart
                        gdBNeckLength = LENGTHOFARC(gdpRightBackDt, arm, BNeckPt) + LegLength
                End Select
                'Right

                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -gdBodyWidth
                dpP1.Y = Cb - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)

                ' cfBot is half the gap between the bottom of the center-back line and CBTop: Cb
                ' 20, ButtonWidth 1 and CBTop 17 give (18 - 17) / 2 = 0.5.
                cfBot = (Cb - (udtSetting.ButtonWidth + 1) - CBTop) / 2

                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb - (udtSetting.ButtonWidth + 1)
                ' Two lines, one from the bottom of the center-back line and one from CBTop, meet
                ' at one apex, which sits cfBot above CBTop plus the neck height and is offset
                ' from center back by the torso dart position and neck width.
                dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - 0.25)) + udtSetting.BNeckWidth
                dpP1.Y = CBTop + cfBot + udtSetting.BNeckHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBTop
                dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - 0.25)) + udtSetting.BNeckWidth
                dpP1.Y = CBTop + cfBot + udtSetting.BNeckHeight
                AddLineBP(dpP0, dpP1)

            ' Style 14 uses the same CBTop rule as style 7 and closes the opening with an arc
            ' instead of two lines.
            Case 14
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    CBTop = BackFinLength + 1

                ElseIf udtSetting.BNeckDepth < 3 Then
                    CBTop = Cb - 3
                Else
                    CBTop = Cb - udtSetting.BNeckDepth
                End If

                Select Case udtStyle.BDarts

                    Case 0, 1, 3
                        'Left
                        dpP0.X = -(gdBodyWidth)
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + udtSetting.BNeckHeight
                        AddLineBP(dpP0, dpP1)
                        'Left Neck
                        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP0.Y = Cb + udtSetting.BNeckHeight
                        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + udtSetting.BNeckHeight
                        AddArcBP(dpP0, dpP1, BNeckPt)
                    Case 2

                        dpP0.X = -(gdBodyWidth)
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = Cb
                        AddArcBP(dpP0, dpP1, gdpLeftBackDt)

                        Locate(gdpRightBackDt, BNeckPt, 0.25, arm)
                        arm.Y = arm.Y - 0.1
                        AddArcBP(gdpRightBackDt, arm, BNeckPt)
                        DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                        DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)

                        TrueBackShoulderDart()
                End Select
                'Right
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = Cb - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)

                ' The arc starts at the bottom of that line, bulges out by the neck width and ends
                ' at center back on CBTop.
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb - (udtSetting.ButtonWidth + 1)
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CBTop + 0.25 + udtSetting.BNeckHeight
                dpP2.X = -gdBodyWidth
                dpP2.Y = CBTop
                AddArcBP(dpP0, dpP1, dpP2)
            ' The lowered Cb is kept at least one unit above the hem: Cb 20, depth 25 and hem 0
            ' give Cb 1.
            Case 2
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    Cb = BackFinLength + 1

                Else : Cb = Cb - udtSetting.BNeckDepth
                End If
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = Cb
                ' The corner point is measured from the global neck point, not the local BNeckPt,
                ' and a straight line then joins it to BNeckPt.
                dpP2.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
                dpP2.Y = Cb + 1.8125 + udtSetting.BNeckHeight
                AddArcBP(dpP0, dpP1, dpP2)
                dpP0.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
                dpP0.Y = Cb + 1.8125 + udtSetting.BNeckHeight
                AddLineBP(dpP0, BNeckPt)


            ' Style 3 is a straight line from the lowered center back to the neck point, with its
            ' own seam allowance for the listed closures.
            Case 3
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    Cb = BackFinLength + 1

                Else : Cb = Cb - udtSetting.BNeckDepth
                End If
                Select Case udtStyle.UClosure
                    ' For these closures the neckline is drawn as a CF line, and a seamline is
                    ' drawn when SeamAll is positive.
                    Case 0, 1, 2, 3, 5, 7, 13
                        dpP0.X = -(gdBodyWidth)
                        dpP0.Y = Cb
                        DrawCF(dpP0, BNeckPt)

                        If udtSetting.SeamAll > 0 Then
                            ' arm and arm2 are turned by gdRAngle at the two ends of the neckline,
                            ' each one seam allowance from the line, so the line through them runs
                            ' parallel to it.
                            Locate(dpP0, gdpBNeckPt, udtSetting.SeamAll, arm)
                            LinePt(dpP0, arm, udtSetting.SeamAll, gdRAngle, arm)
                            Locate(gdpBNeckPt, dpP0, udtSetting.SeamAll, arm2)
                            LinePt(gdpBNeckPt, arm2, udtSetting.SeamAll, -gdRAngle, arm2)
                            dpP0.X = -(gdBodyWidth + BExtension)
                            dpP0.Y = Cb
                            dpP1.X = -(gdBodyWidth + BExtension)
                            dpP1.Y = 0
                            ' Int1 is where that seamline meets the center-back vertical; the
                            ' center back is then drawn from Cb up to Int1.
                            FindInt(arm, arm2, dpP0, dpP1, Int1)
                            DrawCB(arm2, Int1)
                            dpP0.X = -(gdBodyWidth + BExtension)
                            dpP0.Y = Cb
                            DrawCB(dpP0, Int1)
                            ' Extends past arm2 by one seam allowance away from arm and closes
                            ' that end with a second short line one seam allowance long.
                            Locate(arm2, arm, -udtSetting.SeamAll, arm)
                            DrawCB(arm2, arm)
                            LinePt(arm, arm2, udtSetting.SeamAll, gdRAngle, arm2)
                            DrawCB(arm, arm2)
                        End If
                    ' Other closures get only the plain neckline, with no seam allowance.
                    Case Else
                        dpP0.X = -(gdBodyWidth + BExtension)
                        dpP0.Y = Cb
                        AddLineBP(dpP0, BNeckPt)
                End Select
            ' Style 5 lowers Cb by the full neck depth with no hem check, then draws a curved
            ' neckline.
            Case 5
                Cb = Cb - udtSetting.BNeckDepth
                Select Case udtStyle.UClosure
                    Case 0, 1, 2, 3, 5, 7, 13

                        'this drawArcMarkings does connect arc to Bneck
                        dpP0.X = -(gdBodyWidth + BExtension)
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + 0.25 + udtSetting.BNeckHeight
                        DrawArcMarkings(dpP0, dpP1, BNeckPt)

                        If udtSetting.SeamAll > 0 Then
                            'draw with seam allowance off bneck
                            'the find int of seamlines, draw seamline to find pt, then one seam to bneck, and then facing width

                            'facingwidth around vee
                            dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                            dpP1.Y = Cb + 0.25 + udtSetting.BNeckHeight
                            ' P2 and P3 sit 3 and 3 - SeamAll along the arc, so the chord between
                            ' them sets the direction for turning P2 one seam allowance off the
                            ' curve.
                            LocatePtArc(dpP0, dpP1, BNeckPt, 3, P2)
                            LocatePtArc(dpP0, dpP1, BNeckPt, 3 - udtSetting.SeamAll, P3)
                            LinePt(P2, P3, udtSetting.SeamAll, -gdRAngle, P2)

                            'arm is center neck
                            Locate(dpP0, gdpBNeckPt, udtSetting.SeamAll, arm)
                            LinePt(dpP0, arm, udtSetting.SeamAll, gdRAngle, arm)

                            Locate(gdpBNeckPt, dpP0, udtSetting.SeamAll, arm2)
                            LinePt(gdpBNeckPt, arm2, udtSetting.SeamAll, -gdRAngle, arm2)
                            ' Int1 is the seamline's center-back end, one seam allowance above the
                            ' lowered Cb; the seam curve runs from arm2 through the turned P2 to
                            ' it.
                            Int1.X = -(gdBodyWidth + BExtension)
                            Int1.Y = Cb + udtSetting.SeamAll
                            dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                            dpP1.Y = Int1.Y + 0.25 + udtSetting.BNeckHeight
                            DrawArcMarkings(arm2, P2, Int1)

                            dpP0.X = -(gdBodyWidth + BExtension)
                            dpP0.Y = Cb
                            DrawCB(dpP0, Int1)
                            Locate(arm2, arm, -udtSetting.SeamAll, arm)
                            DrawCB(arm2, arm)
                            LinePt(arm, arm2, udtSetting.SeamAll, gdRAngle, arm2)
                            DrawCB(arm, arm2)
                        End If

                    Case Else
                        'Front
                        dpP0.X = -(gdBodyWidth + BExtension)
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + 0.25 + udtSetting.BNeckHeight
                        AddArcBP(dpP0, dpP1, BNeckPt)
                End Select
            ' Style 4 is a single arc from center back at the unlowered Cb to the neck point.
            Case 4
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = Cb
                AddArcBP(dpP0, dpP1, BNeckPt)
            ' Cowl: Cb is held at least one unit above the hem, then two straight lines meet at a
            ' point offset from the global neck point by the neck width and height.
            Case 6
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    Cb = BackFinLength + 1
                Else : Cb = Cb - udtSetting.BNeckDepth
                End If

                'Left NeckWidth
                dpP0.X = gdpBNeckPt.X - 1 + udtSetting.BNeckWidth
                dpP0.Y = Cb + udtSetting.BNeckHeight
                AddLineBP(dpP0, BNeckPt)
                'Cowl
                dpP0.X = gdpBNeckPt.X - 1 + udtSetting.BNeckWidth
                dpP0.Y = Cb + udtSetting.BNeckHeight
                dpP1.X = -(gdBodyWidth)
                dpP1.Y = Cb
                AddLineBP(dpP0, dpP1)

        End Select

        ' Leave the CAD on layer 129 with the front facing colour, matching the front drawing
        ' calls.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

    End Sub


End Module
